' Builds an electronic-accounting XML document (account catalog, balance or journal entries) from
' a pipe-delimited text layout or an Excel sheet, can seal it with the selected company's
' certificate and key, and writes it to disk. Generar gates the work on InformacionCompleta, which
' reads the LightGreen or LightSalmon colors that the TextChanged handlers paint as each input is
' validated. Generar_XML loads a header into a Contabilidad.Contabilidad object, feeds it one call
' per line or row, then seals and generates and saves res._xml. Each call on that object shown
' here returns a RespuestaInterna whose empty _mensajeInterno means success, and the single res
' variable carries the outcome through sealing, generation and the file write. The radio-button
' handlers keep the destination file name's suffix in step with the document type.
Imports System.IO
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports ContabilidadElectronica


Namespace MetroBill
''' <summary>
''' Keeps no per-run state in fields: each Generar_XML call builds its own Contabilidad object and
''' response, so only Commands persists between runs.
''' </summary>
Public Class ContabilidadControl


    ''' <summary>
    ''' Rebinding happens through OnCommandsChanged; assigning the instance already held returns
    ''' early, so the buttons are not rebound and no change notification runs.
    ''' </summary>
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            If value Is _Commands Then Return

            ' old is kept so OnCommandsChanged receives both the previous and the new command set,
            ' after the field already holds the new one.
            Dim old As MetroBillCommands = _Commands
            _Commands = value

            OnCommandsChanged(old, value)
        End Set
    End Property
    ''' <summary>
    ''' Backing field for Commands; it stays Nothing until a caller sets the property, and while it
    ''' is Nothing the save and cancel buttons carry no command.
    ''' </summary>
    Private _Commands As MetroBillCommands


    ''' <summary>
    ''' Binds the save and cancel buttons to the Contabilidad command pair of the new set, or
    ''' unbinds both when the set is Nothing; oldValue is not used here, and an override that skips
    ''' this base call leaves the buttons bound to the previous commands.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)

        If newValue IsNot Nothing Then
            ' A non-Nothing set must expose a non-Nothing ContabilidadCommands, since its members
            ' are read directly.
            Me.saveButton.Command = newValue.ContabilidadCommands.Save
            Me.cancelButton.Command = newValue.ContabilidadCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Fills the company, month, send-type and request-type combos from the helper classes,
    ''' disposing each helper right after use. Setting txtAno last raises its TextChanged handler,
    ''' so the year field starts validated, green while the current year lies between 2015 and 2099.
    ''' </summary>
    Private Sub ContabilidadControl_Load(sender As Object, e As EventArgs) Handles Me.Load
        Using emp As New clsEmpresas
            emp.colocar_empresas(cbxEmpresa)
        End Using
        Using nom As New clsContabilidad
            nom.colocar_Mes(cbxMes)
            nom.colocar_TipoEnvio(cbxTipoEnvio)
            nom.colocar_TipoSolicitud(cbxTipoSolicitud)
        End Using

        txtAno.Text = Now.Year.ToString
    End Sub

    ''' <summary>
    ''' Runs one generation pass for whichever of rdbCatalogo, rdbBalanza or rdbPoliza is checked,
    ''' reading txtArchivo as a text layout when rdbTexto is checked and as Excel otherwise. It
    ''' returns True only when Seguir survived, res._xml is non-empty and the file exists
    ''' afterwards; other outcomes show a message and return False. Seguir is cleared for failures
    ''' that must skip the shared sealing and generation after the Try, and PrimerError silences the
    ''' repeatable per-line prompts once the user answers No.
    ''' </summary>
    Private Function Generar_XML() As Boolean
        Dim comp As New clsFunciones()
        Dim Seguir As Boolean
        Dim Correcto As String = ""
        Dim conta As New Contabilidad.Contabilidad
        Dim res As New Contabilidad.RespuestaInterna
        Seguir = True
        Dim PrimerError As Boolean = True
        ' The output path keeps txtDestino's folder and base name but forces a .xml extension,
        ' e.g. C:\out\datos.txt becomes C:\out\datos.xml; it is computed before the Try, so
        ' txtDestino must already hold a path, which InformacionCompleta checks before Generar
        ' calls this.
        Dim rutaEscritura As String = System.IO.Path.GetDirectoryName(txtDestino.Text) + "\" + System.IO.Path.GetFileNameWithoutExtension(txtDestino.Text) + ".xml"

        ' The progress form stays up for the whole run; the loops below report progress as a
        ' percentage of the lines or rows processed.
        Dim ProgresoStatus As New frmProgreso(StyleManager.MetroColorGeneratorParameters.BaseColor, 100)
        ProgresoStatus.Actualizar(0, "...")
        ProgresoStatus.Show()
        Try

            ' A False result only shows a toast and blocks the UI thread for five seconds;
            ' processing then continues with the same conta object.
            If conta.CargarClave("CLAVE_LIBRERIA") = False Then
                ToastNotification.Show(Me, "Error al abrir la libreria: " + vbCrLf + "Contraseña incorrecta.", My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                System.Threading.Thread.Sleep(5000)
            End If
            If rdbTexto.Checked = True Then
                Dim plantillaLayout As String() = File.ReadAllLines(txtArchivo.Text)
                ' Catalog header layout is [CATALOGO]|RFC|month|year with a case-sensitive tag; a
                ' header with the right tag but fewer than four fields throws
                ' IndexOutOfRangeException, which the outer Catch turns into Seguir = False.
                If rdbCatalogo.Checked = True Then
                    Dim cabecera As String() = plantillaLayout(0).Split("|")
                    If cabecera(0) = "[CATALOGO]" Then
                        res = conta.Agregar_Catalogo(cabecera(1), cabecera(2), cabecera(3))
                    Else
                        ' Any other first field falls back to the form's RFC, month and year after
                        ' warning the user; the first line is still not read as a record, because
                        ' the loop below starts at index 1.
                        MessageBox.Show("Error en el layout, no se encontraron datos de cabecera." + vbCrLf + "Se usarán los datos introducidos.", "Sin datos de cabecera.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        res = conta.Agregar_Catalogo(txtRFC.Text.Trim(), cbxMes.SelectedValue, txtAno.Text.Trim)
                    End If
                    If res._mensajeInterno = "" Then
                        ' tipoNatur is 2 when the seventh field reads ACREEDORA in any letter case
                        ' and 1 for every other value, including an empty one.
                        Dim tipoNatur As Integer = 1
                        For index As Int32 = 1 To plantillaLayout.Length - 1
                            Try
                                Dim lineacomp As String() = plantillaLayout(index).Split("|")
                                ' Progress is index over the total line count, so with 5 lines the
                                ' loop reports 20, 40, 60 and 80 and never reaches 100 inside the
                                ' loop; VB's / gives a fractional result here, not integer
                                ' division.
                                ProgresoStatus.Actualizar(index / plantillaLayout.Length * 100, "")
                                ' An account record needs exactly seven fields, [CTAS]|five
                                ' values|nature; And evaluates both sides, which does no harm
                                ' because Split returns at least one element.
                                If lineacomp.Length = 7 And lineacomp(0) = "[CTAS]" Then
                                    If lineacomp(6).ToUpper = "ACREEDORA" Then
                                        tipoNatur = 2
                                    Else
                                        tipoNatur = 1
                                    End If
                                    res = conta.Agregar_CtasCatalogo(lineacomp(1), lineacomp(2), lineacomp(3), lineacomp(4), lineacomp(5), (tipoNatur))
                                    ' Library rejections, malformed lines and exceptions in this
                                    ' loop share PrimerError, so once the user answers No to any
                                    ' of the three prompts, none of them appears again for the
                                    ' rest of the file.
                                    If res._mensajeInterno <> "" And PrimerError Then
                                        If MessageBoxes.Show(res._mensajeInterno + vbCrLf + "¿Desea seguir mostrando estos mensajes de error?", "Error en la plantilla layout", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                                            PrimerError = False
                                        End If
                                    End If
                                Else
                                    If PrimerError Then
                                        If MessageBoxes.Show("Formato incorrecto de datos de cuenta. Linea número " + index.ToString + "¿Desea seguir mostrando los siguientes mensajes de error?", "Error en archivo de texto", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                                            PrimerError = False
                                        End If
                                    End If
                                End If
                            Catch ex As Exception
                                If PrimerError = True Then
                                    If System.Windows.Forms.MessageBox.Show("Error al agregar cuenta. " + ex.Message + vbCrLf + "¿Desea seguir mostrando los mensajes de error?", "Error en plantilla de excel", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                                        PrimerError = False
                                    End If
                                End If
                            End Try
                        Next
                        ' res here is the result of the last record call only, so an earlier
                        ' rejected record does not stop sealing and generation when the final call
                        ' succeeded; a final line that was malformed or threw leaves res from the
                        ' preceding call.
                        If res._mensajeInterno = "" Then
                            ' Sealing needs the company record loaded by obtener_datos; when
                            ' mensajeDeError is set the document is left unsealed with no message,
                            ' and generation still follows.
                            If chbSellar.Checked Then
                                Using emp As New clsEmpresas
                                    emp.obtener_datos(cbxEmpresa.SelectedValue)
                                    If emp.mensajeDeError Is Nothing Then
                                        Dim clave = emp.llaveBase64
                                        Dim certificado = emp.certificadoBase64
                                        ' The Base64 certificate and key go to the library
                                        ' together with emp.clavellave; a sealing failure is shown
                                        ' as a toast but does not stop the generation step that
                                        ' follows.
                                        res = conta.SellaXmlCatalogos(certificado, clave, emp.clavellave)
                                        If res._mensajeInterno <> "" Then
                                            Correcto = comp.insertaLineasSimples(res._mensajeInterno, 50)
                                            ToastNotification.Show(Me, "Error al Sellar:" + vbCrLf + Correcto, My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                                        End If
                                    End If
                                End Using
                            End If
                            ' The generation result replaces res, so a sealing error shown above
                            ' no longer appears in the final error check.
                            res = conta.GenerarXmlCatalogos()
                        Else
                            ' Reached when the last record left an error in res, so this branch
                            ' neither seals nor generates; Seguir stays set, so the passes after
                            ' the Try still run.
                            Correcto = comp.insertaLineasSimples(res._mensajeInterno, 50)
                            ToastNotification.Show(Me, "Error al Sellar: " + vbCrLf + Correcto, My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                        End If
                    Else
                        Correcto = comp.insertaLineasSimples(res._mensajeInterno, 50)
                        ToastNotification.Show(Me, "Error al agregar cabecera de XML: " + vbCrLf + Correcto, My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                    End If

                End If
                ' Balance header layout is [BALANZA]|RFC|month|year|send type|modification date,
                ' and it must have at least six fields when the tag matches.
                If rdbBalanza.Checked = True Then
                    Dim cabecera As String() = plantillaLayout(0).Split("|")
                    Dim tipoEnvio As Integer = 1
                    Dim fechaMod As String = ""
                    If cabecera(0) = "[BALANZA]" Then
                        ' 0001-01-01 is how DateTime.MinValue formats as yyyy-MM-dd, and it is
                        ' treated as no modification date, leaving fechaMod empty.
                        If cabecera(5) <> "0001-01-01" Then
                            fechaMod = cabecera(5)
                        End If
                        ' Send type 2 is chosen for a plain C (case-sensitive) or COMPENSACION
                        ' with or without the accent in any letter case; every other value, such
                        ' as N, keeps 1.
                        If cabecera(4) = "C" Or cabecera(4).ToUpper = "COMPENSACIÓN" Or cabecera(4).ToUpper = "COMPENSACION" Then
                            tipoEnvio = 2
                        End If
                        res = conta.Agregar_Balanza(cabecera(1), cabecera(2), cabecera(3), tipoEnvio, fechaMod)
                    Else
                        ' The fallback takes the date and send type from the form; a picker
                        ' holding DateTime.MinValue's date also yields an empty fechaMod.
                        If dtpFechaMod.Value.ToString("yyyy-MM-dd") <> "0001-01-01" Then
                            fechaMod = dtpFechaMod.Value.ToString("yyyy-MM-dd")
                        End If
                        ' cbxTipoEnvio must have a selection here, since ToString is called on
                        ' SelectedValue directly; any value other than C keeps send type 1.
                        If cbxTipoEnvio.SelectedValue.ToString = "C" Then
                            tipoEnvio = 2
                        End If

                        MessageBoxes.Show("Error en el layout, no se encontraron datos de cabecera." + vbCrLf + "Se usarán los datos introducidos.", "Sin datos de cabecera.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        res = conta.Agregar_Balanza(txtRFC.Text.Trim, cbxMes.SelectedValue, txtAno.Text.Trim, tipoEnvio, fechaMod)
                    End If
                    If res._mensajeInterno = "" Then
                        ' Balance records need at least six fields and a [CTAS] tag in any letter
                        ' case; fields 1 to 5 go to Agregar_CtasBalanza in the positions the Excel
                        ' branch fills with cod, deb, hab, sdi and sdf, and extra fields are
                        ' ignored.
                        For index As Int32 = 1 To plantillaLayout.Length - 1
                            Try
                                Dim lineasdOut As String() = plantillaLayout(index).Split("|")
                                ProgresoStatus.Actualizar(index / plantillaLayout.Length * 100, "")
                                If lineasdOut.Length >= 6 And lineasdOut(0).ToUpper = "[CTAS]" Then
                                    res = conta.Agregar_CtasBalanza(lineasdOut(1), lineasdOut(2), lineasdOut(3), lineasdOut(4), lineasdOut(5))
                                    If res._mensajeInterno <> "" And PrimerError Then
                                        If MessageBoxes.Show(res._mensajeInterno + vbCrLf + "¿Desea seguir mostrando estos mensajes de error?", "Error en la plantilla layout", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                                            PrimerError = False
                                        End If
                                    End If
                                Else
                                    If PrimerError Then
                                        If MessageBoxes.Show("Formato incorrecto de datos de cuenta. Linea número " + index.ToString + " ¿Desea seguir mostrando los siguientes mensajes de error?", "Error en archivo de texto", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                                            PrimerError = False
                                        End If
                                    End If
                                End If

                            Catch ex As Exception
                                If PrimerError Then
                                    If System.Windows.Forms.MessageBox.Show("Error al agregar balanza. " + ex.Message + vbCrLf + "¿Desea seguir mostrando los mensajes de error?", "Error en plantilla de excel", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                                        PrimerError = False
                                    End If
                                End If
                            End Try
                        Next
                        ' As in the catalog branch, only the last record call's result decides
                        ' whether sealing and GenerarXmlBalanza run here.
                        If res._mensajeInterno = "" Then
                            If chbSellar.Checked Then
                                Using emp As New clsEmpresas
                                    emp.obtener_datos(cbxEmpresa.SelectedValue)
                                    If emp.mensajeDeError Is Nothing Then
                                        Dim clave = emp.llaveBase64
                                        Dim certificado = emp.certificadoBase64
                                        res = conta.SellarBalanza(certificado, clave, emp.clavellave)
                                        If res._mensajeInterno <> "" Then
                                            Correcto = comp.insertaLineasSimples(res._mensajeInterno, 50)
                                            ToastNotification.Show(Me, "Error al Sellar:" + vbCrLf + Correcto, My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                                        End If
                                    End If
                                End Using
                            End If
                            res = conta.GenerarXmlBalanza()
                        Else
                            Correcto = comp.insertaLineasSimples(res._mensajeInterno, 50)
                            ToastNotification.Show(Me, "Error al Sellar: " + vbCrLf + Correcto, My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                        End If
                    Else
                        Correcto = comp.insertaLineasSimples(res._mensajeInterno, 50)
                        ToastNotification.Show(Me, "Error al agregar cabecera de XML: " + vbCrLf + Correcto, My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                    End If
                End If
                ' Journal header layout is [POLIZAS]|RFC|month|year|request
                ' type|NumOrden|NumTramite; unlike the other headers its field count is checked,
                ' so a short header falls back to the form instead of throwing.
                If rdbPoliza.Checked = True Then
                    Dim cabecera As String() = plantillaLayout(0).Split("|")
                    Dim tiposol As Integer = 1
                    If cabecera(0) = "[POLIZAS]" And cabecera.Length >= 7 Then
                        Dim tipoSob As String = cabecera(4)
                        ' Request codes map AF to 1, CO to 2, DE to 3 and FC to 4; any other code,
                        ' including lowercase ones, leaves tiposol at 1.
                        Select Case tipoSob
                            Case "AF"
                                tiposol = 1
                            Case "CO"
                                tiposol = 2
                            Case "DE"
                                tiposol = 3
                            Case "FC"
                                tiposol = 4
                        End Select
                        res = conta.Agregar_Polizas(cabecera(1), cabecera(2), cabecera(3), tiposol, cabecera(5), cabecera(6))
                    Else
                        Dim tipoSob As String = cbxTipoSolicitud.SelectedValue.ToString
                        Select Case tipoSob
                            Case "AF"
                                tiposol = 1
                            Case "CO"
                                tiposol = 2
                            Case "DE"
                                tiposol = 3
                            Case "FC"
                                tiposol = 4
                        End Select
                        MessageBoxes.Show("Error en el layout, no se encontraron datos correcto de cabecera." + vbCrLf + "Se usarán los datos introducidos.", "Datos de cabecera incorrectos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        ' The fallback passes txtNumOrden and txtNumTramite as typed;
                        ' InformacionCompleta does not check their colors, so a value that failed
                        ' their patterns still reaches the library.
                        res = conta.Agregar_Polizas(txtRFC.Text.Trim, cbxMes.SelectedValue, txtAno.Text.Trim, tiposol, txtNumOrden.Text, txtNumTramite.Text)
                    End If

                    If res._mensajeInterno = "" Then
                        'aqui se agrega toda la plantilla---------------------------
                        For index As Int32 = 1 To plantillaLayout.Length - 1
                            res = New Contabilidad.RespuestaInterna
                            Dim lineasdOut As String() = plantillaLayout(index).Split("|")
                            ProgresoStatus.Actualizar(index / plantillaLayout.Length * 100, "")
                            Try
                                ' Each record kind needs a minimum field count, from 4 for
                                ' [POLIZA] up to 13 for [TRANSFERENCIA], and extra fields are
                                ' ignored; tag matching is case-sensitive, unlike the balance
                                ' loop's [CTAS] check.
                                Select Case lineasdOut(0)
                                    Case "[POLIZA]"
                                        If lineasdOut.Length >= 4 Then
                                            res = conta.Agregar_Poliza(lineasdOut(1), lineasdOut(2), lineasdOut(3))
                                        End If
                                    Case "[TRANSACCION]"
                                        If lineasdOut.Length >= 6 Then
                                            res = conta.Agregar_Transaccion(lineasdOut(1), lineasdOut(2), lineasdOut(3), lineasdOut(4), lineasdOut(5))
                                        End If
                                    Case "[COMPNAL]"
                                        If lineasdOut.Length >= 6 Then
                                            res = conta.Agregar_CompNal(lineasdOut(1), lineasdOut(2), lineasdOut(3), lineasdOut(4), lineasdOut(5))
                                        End If
                                    Case "[COMPNALOTR]"
                                        If lineasdOut.Length >= 7 Then
                                            res = conta.Agregar_CompNalOtr(lineasdOut(1), lineasdOut(2), lineasdOut(3), lineasdOut(4), lineasdOut(5), lineasdOut(6))
                                        End If
                                    Case "[COMPEXT]"
                                        If lineasdOut.Length >= 6 Then
                                            res = conta.Agregar_CompExt(lineasdOut(1), lineasdOut(2), lineasdOut(3), lineasdOut(4), lineasdOut(5))
                                        End If
                                    Case "[CHEQUE]"
                                        If lineasdOut.Length >= 11 Then
                                            res = conta.Agregar_Cheque(lineasdOut(1), lineasdOut(2), lineasdOut(3), lineasdOut(4), lineasdOut(5), lineasdOut(6), lineasdOut(7), lineasdOut(8), lineasdOut(9), lineasdOut(10))
                                        End If
                                    Case "[TRANSFERENCIA]"
                                        If lineasdOut.Length >= 13 Then
                                            res = conta.Agregar_Transferencia(lineasdOut(1), lineasdOut(2), lineasdOut(3), lineasdOut(4), lineasdOut(5), lineasdOut(6), lineasdOut(7), lineasdOut(8), lineasdOut(9), lineasdOut(10), lineasdOut(11), lineasdOut(12))
                                        End If
                                    Case "[OTRMETODOPAGO]"
                                        If lineasdOut.Length >= 8 Then
                                            res = conta.Agregar_OtrMetodoPago(lineasdOut(1), lineasdOut(2), lineasdOut(3), lineasdOut(4), lineasdOut(5), lineasdOut(6), lineasdOut(7))
                                        End If
                                End Select
                            Catch ex As Exception
                                If PrimerError = True Then
                                    If System.Windows.Forms.MessageBox.Show("Error al agregar poliza. " + ex.Message + vbCrLf + "¿Desea seguir mostrando los mensajes de error?", "Error en plantilla de excel", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                                        PrimerError = False
                                    End If
                                End If
                            End Try
                            ' This check runs after the Select. res is reset for each line, so a
                            ' line that made no call shows nothing here.
                            If res._mensajeInterno <> "" And PrimerError Then
                                If MessageBoxes.Show(res._mensajeInterno + vbCrLf + "¿Desea seguir mostrando estos mensajes de error?", "Error en la plantilla layout", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                                    PrimerError = False
                                End If
                            End If
                        Next
                        ' Unlike the catalog and balance branches, sealing and GenearXmlPolizas
                        ' here run without checking the last record's result, so a rejected final
                        ' record does not stop generation.
                        If chbSellar.Checked Then
                            Using emp As New clsEmpresas
                                emp.obtener_datos(cbxEmpresa.SelectedValue)
                                If emp.mensajeDeError Is Nothing Then
                                    Dim clave = emp.llaveBase64
                                    Dim certificado = emp.certificadoBase64
                                    res = conta.SellarXmlPolizas(certificado, clave, emp.clavellave)
                                    If res._mensajeInterno <> "" Then
                                        Correcto = comp.insertaLineasSimples(res._mensajeInterno, 50)
                                        ToastNotification.Show(Me, "Error al Sellar:" + vbCrLf + Correcto, My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                                    End If
                                End If
                            End Using
                        End If
                        res = conta.GenearXmlPolizas()
                    Else
                        Correcto = comp.insertaLineasSimples(res._mensajeInterno, 50)
                        ToastNotification.Show(Me, "Error al agregar cabecera de XML: " + vbCrLf + Correcto, My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                    End If

                End If

            Else
                ' Excel branch: reads one sheet into a DataTable and maps columns by position, not
                ' by name; the journal type asks for a sheet named Polizas, while the other two
                ' pass an empty name and so get the first table the provider lists unless one is
                ' named just $.
                Dim Pagina As String = ""
                If rdbCatalogo.Checked Then
                    Pagina = ""
                End If
                If rdbBalanza.Checked Then
                    Pagina = ""
                End If
                If rdbPoliza.Checked Then
                    Pagina = "Polizas"
                End If
                Dim dtExcel = leerExcelaTabla(txtArchivo.Text, Pagina)
                ' leerExcelaTabla returns Nothing after it has already shown its own error box, so
                ' this path only adds the missing-sheet toast and clears Seguir.
                If dtExcel Is Nothing = False Then
                    If dtExcel.Rows.Count > 0 Then
                        If rdbCatalogo.Checked = True Then
                            ' These hold values across rows: a blank cell in columns 0 to 4 reuses
                            ' the last non-blank value above it, e.g. a row with account 100
                            ' followed by a row with a blank account both send 100; the nature in
                            ' column 5 is not carried and resets to 1 when blank.
                            Dim numeroCta As String = ""
                            Dim subCta As String = ""
                            Dim cod As String = ""
                            Dim pad As String = ""
                            Dim Niv As Integer = 1
                            Dim tipoNatur As Integer = 1
                            Dim contador As Integer = 0
                            ' The Excel path takes the header from the form, untrimmed, rather
                            ' than from the file.
                            res = conta.Agregar_Catalogo(txtRFC.Text, cbxMes.SelectedValue, txtAno.Text)
                            If res._mensajeInterno = "" Then
                            For Each row2 As DataRow In dtExcel.Rows
                                Try
                                    ' contador counts rows already processed, so progress is
                                    ' reported before each row: with 4 rows it shows 0, 25, 50 and
                                    ' 75.
                                    ProgresoStatus.Actualizar(contador / dtExcel.Rows.Count * 100, "")
                                    If row2(0).ToString <> "" Then
                                        numeroCta = row2(0).ToString
                                    End If
                                    If row2(1).ToString <> "" Then
                                        subCta = row2(1).ToString
                                    End If
                                    If row2(2).ToString <> "" Then
                                        cod = row2(2).ToString
                                    End If
                                    If row2(3).ToString <> "" Then
                                        pad = row2(3).ToString
                                    End If
                                    If row2(4).ToString <> "" Then
                                        ' Niv is an Integer, so a non-numeric column 4 throws on
                                        ' this conversion and the row is reported through the
                                        ' Catch prompt without being added.
                                        Niv = row2(4).ToString
                                    End If
                                    ' Both the ACREDORA and ACREEDORA spellings give nature 2.
                                    If row2(5).ToString.ToUpper = "ACREDORA" Or row2(5).ToString.ToUpper = "ACREEDORA" Then
                                        tipoNatur = 2
                                    Else
                                        tipoNatur = 1
                                    End If
                                    res = conta.Agregar_CtasCatalogo(numeroCta, subCta, cod, pad, Niv, (tipoNatur))
                                    ' Library rejections of a row are shown in an OK-only box on
                                    ' every occurrence, not gated by PrimerError.
                                    If res._mensajeInterno <> "" Then
                                        MessageBox.Show("Error al agregar cuenta. " + res._mensajeInterno, "Error en plantilla de excel", MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                                    End If
                                Catch ex As Exception
                                    If PrimerError Then
                                        If System.Windows.Forms.MessageBox.Show("Error al agregar cuenta. " + ex.Message + vbCrLf + "¿Desea seguir mostrando los mensajes de error?", "Error en plantilla de excel", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                                            PrimerError = False
                                        End If
                                    End If
                                End Try
                                ' The counter advances after failed rows too, so progress tracks
                                ' every row read.
                                contador += 1

                            Next
                            Else
                                ' Clearing Seguir here stops the shared sealing and generation
                                ' after the Try when the catalog header is rejected.
                                Seguir = False
                                Correcto = comp.insertaLineasSimples(res._mensajeInterno, 50)
                                ToastNotification.Show(Me, "Error al agregar encabezado: " + vbCrLf + Correcto, My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                            End If
                        End If
                        ' In the Excel path the balance header comes from the form, with the same
                        ' MinValue-date and C send-type rules as the text fallback.
                        If rdbBalanza.Checked = True Then
                            Dim cod As String = ""
                            Dim deb, hab, sdi, sdf As Double
                            deb = 0
                            hab = 0
                            sdi = 0
                            sdf = 0
                            Dim contador As Integer = 0
                            Dim tipoEnvio As Integer = 1
                            Dim fechaMod As String = ""
                            If dtpFechaMod.Value.ToString("yyyy-MM-dd") <> "0001-01-01" Then
                                fechaMod = dtpFechaMod.Value.ToString("yyyy-MM-dd")
                            End If
                            If cbxTipoEnvio.SelectedValue.ToString = "C" Then
                                tipoEnvio = 2
                            End If
                            res = conta.Agregar_Balanza(txtRFC.Text, cbxMes.SelectedValue, txtAno.Text, tipoEnvio, fechaMod)
                            If res._mensajeInterno = "" Then
                                For Each row2 As DataRow In dtExcel.Rows
                                    Try
                                        ProgresoStatus.Actualizar(contador / dtExcel.Rows.Count * 100, "")
                                        ' Unlike the catalog sheet, a blank account code is sent
                                        ' as an empty string rather than repeating the previous
                                        ' row's code.
                                        If row2(0).ToString <> "" Then
                                            cod = row2(0).ToString
                                        Else
                                            cod = ""
                                        End If
                                        ' Each amount column becomes 0 when the cell is not
                                        ' numeric, e.g. blank or abc, and otherwise the cell text
                                        ' is converted to Double, e.g. 150.5.
                                        If IsNumeric(row2(1).ToString) Then
                                            deb = row2(1).ToString
                                        Else
                                            deb = 0
                                        End If
                                        If IsNumeric(row2(2).ToString) Then
                                            hab = row2(2).ToString
                                        Else
                                            hab = 0
                                        End If

                                        If IsNumeric(row2(3).ToString) Then
                                            sdi = row2(3).ToString
                                        Else
                                            sdi = 0
                                        End If

                                        If IsNumeric(row2(4).ToString) Then
                                            sdf = row2(4).ToString
                                        Else
                                            sdf = 0
                                        End If
                                        res = conta.Agregar_CtasBalanza(cod, deb, hab, sdi, sdf)
                                        If res._mensajeInterno <> "" Then
                                            ' This prompt appears for every rejected row
                                            ' regardless of PrimerError; answering No only
                                            ' silences the exception prompts below.
                                            If System.Windows.Forms.MessageBox.Show("Error al agregar cuenta. " + res._mensajeInterno + vbCrLf + "¿Desea seguir mostrando los mensajes de error?", "Error en plantilla de excel", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                                                PrimerError = False
                                            End If
                                        End If
                                    Catch ex As Exception
                                        If PrimerError Then
                                            If System.Windows.Forms.MessageBox.Show("Error al agregar balanza. " + ex.Message + vbCrLf + "¿Desea seguir mostrando los mensajes de error?", "Error en plantilla de excel", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                                                PrimerError = False
                                            End If
                                        End If
                                    End Try

                                    contador += 1
                                Next
                            Else
                                ' A rejected balance header leaves Seguir set, so the generation
                                ' pass after the Try still runs on this conta.
                                Correcto = comp.insertaLineasSimples(res._mensajeInterno, 50)
                                ToastNotification.Show(Me, "Error al agregar encabezado: " + vbCrLf + Correcto, My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                            End If
                        End If

                        ' The request type again maps AF, CO, DE and FC to 1 through 4, leaving
                        ' any other value at 1; cbxTipoSolicitud must have a selection.
                        If rdbPoliza.Checked = True Then
                            Dim contador As Integer = 0
                            Dim tiposol As Integer = 1
                            Dim tipoSob As String = cbxTipoSolicitud.SelectedValue.ToString
                            Select Case tipoSob
                                Case "AF"
                                    tiposol = 1
                                Case "CO"
                                    tiposol = 2
                                Case "DE"
                                    tiposol = 3
                                Case "FC"
                                    tiposol = 4
                            End Select
                            res = conta.Agregar_Polizas(txtRFC.Text, cbxMes.SelectedValue, txtAno.Text, tiposol, txtNumOrden.Text, txtNumTramite.Text)
                            If res._mensajeInterno = "" Then
                                Dim numCta As String = ""
                                Dim sub2Cta As String = ""
                                Dim concepto As String = ""
                                Dim con As String = ""
                                Dim tcambio As String = ""
                                Dim base As String = ""
                                Dim monto As Double = 0
                                Dim montoTrans1 As Double = 0
                                ' Each row yields one Agregar_Poliza call from columns 0 to 2 and,
                                ' when columns 3, 4 and 5 are all non-blank, one
                                ' Agregar_Transaccion call with columns 6 and 7 as amounts; unlike
                                ' the catalog sheet, blank text cells become empty strings instead
                                ' of repeating the row above.
                                For Each row2 As DataRow In dtExcel.Rows
                                    ProgresoStatus.Actualizar(contador / dtExcel.Rows.Count * 100, "")
                                    Try
                                        If row2(0).ToString <> "" Then
                                            numCta = row2(0).ToString
                                        Else
                                            numCta = ""
                                        End If

                                        If row2(1).ToString <> "" Then
                                            sub2Cta = row2(1).ToString
                                        Else
                                            sub2Cta = ""
                                        End If

                                        If row2(2).ToString <> "" Then
                                            concepto = row2(2).ToString
                                        Else
                                            concepto = ""
                                        End If

                                        If row2(3).ToString <> "" Then
                                            con = row2(3).ToString
                                        Else
                                            con = ""
                                        End If

                                        If row2(4).ToString <> "" Then
                                            tcambio = row2(4).ToString
                                        Else
                                            tcambio = ""
                                        End If

                                        If row2(5).ToString <> "" Then
                                            base = row2(5).ToString
                                        Else
                                            base = ""
                                        End If

                                        ' Non-numeric amounts, including blanks, become 0, e.g. a
                                        ' transaction row with an empty column 7 sends montoTrans1
                                        ' = 0.
                                        If IsNumeric(row2(6).ToString) Then
                                            monto = row2(6).ToString
                                        Else
                                            monto = 0
                                        End If
                                        If IsNumeric(row2(7).ToString) Then
                                            montoTrans1 = row2(7).ToString
                                        Else
                                            montoTrans1 = 0
                                        End If

                                        res = conta.Agregar_Poliza(numCta, sub2Cta, concepto)
                                        If res._mensajeInterno <> "" And PrimerError Then
                                            If System.Windows.Forms.MessageBox.Show("Error al agregar poliza. " + res._mensajeInterno + vbCrLf + "¿Desea seguir mostrando los mensajes de error?", "Error en plantilla de excel", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                                                PrimerError = False
                                            End If
                                        End If
                                        ' The transaction is attempted even when the poliza call
                                        ' for the same row was rejected.
                                        If con <> "" And tcambio <> "" And base <> "" Then
                                            res = conta.Agregar_Transaccion(con, tcambio, base, monto, montoTrans1)
                                            If res._mensajeInterno <> "" And PrimerError Then
                                                If System.Windows.Forms.MessageBox.Show("Error al agregar transacción." + res._mensajeInterno + vbCrLf + "¿Desea seguir mostrando los mensajes de error?", "Error en plantilla de excel", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                                                    PrimerError = False
                                                End If
                                            End If
                                        End If

                                    Catch ex As Exception
                                        If PrimerError Then
                                            If MessageBoxes.Show("Error al agregar poliza. " + ex.Message + vbCrLf + "¿Desea seguir mostrando los mensajes de error?", "Error en plantilla de excel", MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                                                PrimerError = False
                                            End If
                                        End If
                                    End Try


                                    contador += 1
                                Next
                                ' This result is later replaced by the generation pass after the
                                ' Try, because Seguir is still set when this branch succeeds; a
                                ' rejected header toast below likewise leaves Seguir set.
                                res = conta.GenearXmlPolizas()
                            Else
                                Correcto = comp.insertaLineasSimples(res._mensajeInterno, 50)
                                ToastNotification.Show(Me, "Error al agregar encabezado: " + vbCrLf + Correcto, My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                            End If
                        End If
                    Else
                        ' Clearing Seguir skips generation and the sealing block after the try.
                        Seguir = False
                        ToastNotification.Show(Me, "Plantilla sin datos." + vbCrLf + "No se encontrarón filas en la plantilla.", My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                    End If
                Else
                    Seguir = False
                    ToastNotification.Show(Me, "Plantilla sin datos." + vbCrLf + "No se encontró una hoja correcta en la plantilla.", My.Resources.advertencia32, 5000, DevComponents.DotNetBar.eToastGlowColor.Orange, DevComponents.DotNetBar.eToastPosition.MiddleCenter)

                End If
            End If
        Catch ex As Exception
            ' Any exception from reading or parsing lands here. Execution then continues below with
            ' sealing and generation skipped, so the progress form is still closed afterwards.
            Seguir = False
            MessageBoxes.Show(ex.Message, "Error interno al generar XML", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try


        ' Runs when sealing is checked and Seguir survived, which covers Excel runs with rows and
        ' also text-layout runs that already attempted sealing inside their branch; it acts on the
        ' same conta object, before the generation pass below.
        If chbSellar.Checked And Seguir Then
            Using emp As New clsEmpresas
                emp.obtener_datos(cbxEmpresa.SelectedValue)
                ' A company-data error skips sealing without a message, leaving res as the branch
                ' left it.
                If emp.mensajeDeError Is Nothing Then
                    Dim clave = emp.llaveBase64
                    Dim certificado = emp.certificadoBase64
                    If rdbCatalogo.Checked = True Then
                        res = conta.SellaXmlCatalogos(certificado, clave, emp.clavellave)
                    End If
                    If rdbBalanza.Checked = True Then
                        res = conta.SellarBalanza(certificado, clave, emp.clavellave)
                    End If
                    If rdbPoliza.Checked = True Then
                        res = conta.SellarXmlPolizas(certificado, clave, emp.clavellave)
                    End If
                    If res._mensajeInterno <> "" Then
                        Correcto = comp.insertaLineasSimples(res._mensajeInterno, 50)
                        ToastNotification.Show(Me, "Error al Sellar:" + vbCrLf + Correcto, My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.MiddleCenter)
                    End If
                End If
            End Using
        End If

        ' Seguir is cleared when the Excel source yields no sheet, no rows or a rejected header,
        ' or when an exception was caught above.
        If Seguir Then
            ' Generation replaces res with the library's output, whose _xml is written below; this
            ' pass also runs for text layouts, after their in-branch generation.
            If rdbCatalogo.Checked = True Then
                res = conta.GenerarXmlCatalogos()

            End If
            If rdbBalanza.Checked = True Then
                res = conta.GenerarXmlBalanza()

            End If
            If rdbPoliza.Checked = True Then
                res = conta.GenearXmlPolizas()

            End If
        End If

        ProgresoStatus.Detener()
        ProgresoStatus.Dispose()

        ' The toast reflects only res from the last call that assigned it, normally generation;
        ' per-line errors were already reported inside the loops.
        If res._mensajeInterno <> "" Then
            Correcto = comp.insertaLineasSimples(res._mensajeInterno, 50)
            ToastNotification.Show(Me, "Error al Generar XML:" + vbCrLf + Correcto, My.Resources.Cancelar32, 5000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)
        End If
        ' Writes UTF-8 without a byte-order mark and overwrites any existing file at
        ' rutaEscritura; nothing is written when Seguir was cleared or the library returned no
        ' XML.
        If Seguir AndAlso res._xml <> "" Then
            File.WriteAllText(rutaEscritura, res._xml, New System.Text.UTF8Encoding(False))
        End If
        ' File.Exists confirms the write produced a file; unless all three conditions hold, the
        ' generic failure box follows any more specific message shown earlier.
        If Seguir AndAlso res._xml <> "" AndAlso File.Exists(rutaEscritura) Then
            MessageBoxes.Show("XML generado correctamente.", "Generación con éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Assigning the function name sets the return value; each path that skips this returns
            ' the default False.
            Generar_XML = True
        Else
            MessageBoxes.Show("No se pudo generar el XML.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Function

    ''' <summary>
    ''' XML generation runs only when InformacionCompleta accepts the inputs. True only when the XML
    ''' was written.
    ''' </summary>
    Public Function Generar() As Boolean
        If InformacionCompleta() Then
            Return Generar_XML()
        End If
        Return False
    End Function

    ''' <summary>
    ''' Checks RFC, year, template file and destination in that order and stops at the first whose
    ''' background is not LightGreen, showing a toast and placing the caret at its start. The colors
    ''' are the results painted by the TextChanged handlers, so the text itself is not re-checked
    ''' here. For the destination alone it first offers the save dialog and accepts the path chosen
    ''' there.
    ''' </summary>
    Public Function InformacionCompleta() As Boolean


        If txtRFC.BackColor <> Color.LightGreen Then
            ToastNotification.Show(Me, "Sin RFC de contribuyente." & vbCrLf & _
                                     "Por favor especifique un RFC para el documento.", _
                                     My.Resources.advertencia32, 5000, _
                                     eToastGlowColor.Orange, eToastPosition.MiddleCenter)
            txtRFC.Select(0, 0)
            txtRFC.Focus()
        ElseIf txtAno.BackColor <> Color.LightGreen Then
            ToastNotification.Show(Me, "Sin año de documento." & vbCrLf & _
                                     "Por favor especifique un año vigente.", _
                                     My.Resources.advertencia32, 5000, _
                                     eToastGlowColor.Orange, eToastPosition.MiddleCenter)
            txtAno.Select(0, 0)
            txtAno.Focus()
        ElseIf txtArchivo.BackColor <> Color.LightGreen Then
            ToastNotification.Show(Me, "Sin archivo de plantilla." & vbCrLf & _
                                     "Por favor especifique una plantilla en Excel o texto.", _
                                     My.Resources.advertencia32, 5000, _
                                     eToastGlowColor.Orange, eToastPosition.MiddleCenter)
            txtArchivo.Select(0, 0)
            txtArchivo.Focus()
        ElseIf txtDestino.BackColor <> Color.LightGreen Then
            ' Choosing a file in the dialog returns True at once; the chosen path gets its color
            ' from txtDestino's TextChanged handler but is not tested again here.
            If BuscarRutaXML() = False Then
                ToastNotification.Show(Me, "Sin nombre de archivo XML." & vbCrLf & _
                                         "Por favor especifique un nombre del archivo XML a generar.", _
                                         My.Resources.advertencia32, 5000, _
                                         eToastGlowColor.Orange, eToastPosition.MiddleCenter)
                txtDestino.Select(0, 0)
                txtDestino.Focus()
            Else
                Return True
            End If
        Else
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Suggests a file name of RFC, year, month value and a type code: CT for catalog, BN or BC for
    ''' balance depending on whether the send type is N, and PL for journal, e.g. RFC text R, year
    ''' 2016 and month value 3 give R20163CT.xml. With no type radio checked the code is empty.
    ''' Returns True and updates txtDestino only when the user presses OK.
    ''' </summary>
    Private Function BuscarRutaXML() As Boolean
        Using saveDialog As New SaveFileDialog
            Dim TiposDocumento As String = ""
            saveDialog.Title = "Guardar XML de contabilidad como..."
            If rdbCatalogo.Checked = True Then
                TiposDocumento = "CT"
            End If
            If rdbBalanza.Checked = True Then
                If cbxTipoEnvio.SelectedValue.ToString = "N" Then
                    TiposDocumento = "BN"
                Else
                    TiposDocumento = "BC"
                End If
            End If
            If rdbPoliza.Checked = True Then
                TiposDocumento = "PL"
            End If
            ' cbxMes must have a selection, since SelectedValue.ToString is called without a
            ' Nothing check.
            saveDialog.FileName = txtRFC.Text + txtAno.Text + cbxMes.SelectedValue.ToString + TiposDocumento + ".xml"

            ' RestoreDirectory makes the dialog put back the process's current directory when it
            ' closes.
            saveDialog.RestoreDirectory = True
            saveDialog.Filter = "Archivo XML (*.xml)|*.xml"

            If saveDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                txtDestino.Text = saveDialog.FileName
                Return True
            Else
                Return False
            End If
        End Using
    End Function

    ''' <summary>
    ''' Loads the newly selected company only when its value is numeric; when TipoDesarrollo is
    ''' below 4 it further requires My.Settings.ListaRFC to exist and have rows. Either way the RFC
    ''' field is then refilled from My.Settings.RFCEmisor.
    ''' </summary>
    Private Sub cbxEmpresa_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxEmpresa.SelectedIndexChanged
        If IsNumeric(cbxEmpresa.SelectedValue) And cbxEmpresa.SelectedValue Is Nothing = False Then
            Using emp As New clsEmpresas
                If My.Settings.TipoDesarrollo < 4 Then
                    If Not My.Settings.ListaRFC Is Nothing Then
                        If My.Settings.ListaRFC.Rows.Count > 0 Then
                            emp.cargar_otra_empresa(cbxEmpresa.SelectedValue, False)
                            Me.Refresh()
                        End If
                    End If
                Else
                    emp.cargar_otra_empresa(cbxEmpresa.SelectedValue, False)
                    Me.Refresh()
                End If
            End Using
        End If
        ' Setting the text raises txtRFC_TextChanged, which colors the field by the RFC pattern;
        ' the next line then forces green, so InformacionCompleta accepts this RFC even when it
        ' does not match that pattern.
        txtRFC.Text = My.Settings.RFCEmisor
        txtRFC.BackColor = Color.LightGreen
    End Sub

    ''' <summary>
    ''' The filter follows rdbExcel when the dialog opens, text layouts by default and .xls or .xlsx
    ''' when rdbExcel is checked, while Generar_XML picks the reader from rdbTexto. The chosen path
    ''' goes into txtArchivo, whose TextChanged handler then colors it.
    ''' </summary>
    Private Sub btnArchivo_Click(sender As Object, e As EventArgs) Handles btnArchivo.Click
        Using openDialog As New OpenFileDialog
            openDialog.Title = "Seleccione el archivo para generar XML de contabilidad"
            openDialog.Multiselect = False
            openDialog.RestoreDirectory = True
            openDialog.Filter = "Archivos de texto layout (*.txt)|*.txt"
            If rdbExcel.Checked Then
                openDialog.Filter = "Archivos plantilla en Excel (*.xls, *.xlsx)|*.xls;*.xlsx"
            End If
            If openDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                txtArchivo.Text = openDialog.FileName
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The result is ignored; a cancelled dialog leaves txtDestino unchanged.
    ''' </summary>
    Private Sub btnDestino_Click(sender As Object, e As EventArgs) Handles btnDestino.Click
        BuscarRutaXML()
    End Sub

    ''' <summary>
    ''' Green means only that the file exists, not that its content suits the chosen source type; a
    ''' cast or path exception leaves the color as it was.
    ''' </summary>
    Private Sub txtArchivo_TextChanged(sender As Object, e As EventArgs) Handles txtArchivo.TextChanged
        Try
            Dim txttemp = DirectCast(sender, DevComponents.DotNetBar.Controls.TextBoxX)
            If File.Exists(txttemp.Text) Then
                txttemp.BackColor = Color.LightGreen
            Else
                txttemp.BackColor = Color.LightSalmon
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the workbook through the ACE OLEDB 12.0 provider, picks the table named Hoja followed
    ''' by $ when the schema lists one and otherwise the first listed table, and loads all its rows
    ''' into a DataTable. Returns Nothing after showing an error box when the file cannot be opened,
    ''' lists no tables or the query fails.
    ''' </summary>
    Private Function leerExcelaTabla(strRutaExcel As String, Hoja As String) As DataTable
        Dim sql As String = ""
        Dim Nombre As String = ""
        Dim dtExcel As New DataTable()
        Dim dt2 As New DataTable()
        Dim DatosExcel As Data.DataTable = Nothing
        Try
            ' The path is wrapped in double quotes inside the connection string so it is read as a
            ' single Data Source value.
            Dim CNstring As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=""" & strRutaExcel & """;" &
                "Extended Properties=Excel 12.0;"
            Using cn As New OleDb.OleDbConnection(CNstring)
                cn.Open()
                ' Obtenemos los TABLES, en este caso las hojas de nuestro libro de Excel
                dt2 = cn.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, New Object() {Nothing, Nothing, Nothing, "TABLE"})
                ' Reading row 0 throws when the workbook lists no tables, which lands in the Catch
                ' and yields Nothing.
                Nombre = dt2.Rows(0).Item("TABLE_NAME").ToString
                ' Sheet tables carry a trailing $, e.g. with tables Hoja1$ and Polizas$ and Hoja
                ' set to Polizas, Polizas$ is read; with Hoja empty the comparison is against $
                ' alone.
                For Each dr As DataRow In dt2.Rows
                    ' Si existe la hoja con el nombre indicado la marcamos
                    If dr.Item("TABLE_NAME").ToString = Hoja & "$" Then Nombre = Hoja & "$"
                Next
                ' Asignamos la consulta sql con la hoja correcta
                sql = "SELECT * FROM [" & Nombre & "]"
                ' Cargamos en dtExcel la consulta realizada sobre la hoja
                Using cmd As New System.Data.OleDb.OleDbCommand(sql, cn)
                    Dim dr = cmd.ExecuteReader()
                    dtExcel.Load(dr)
                End Using

            End Using
            ' The function name is assigned only on success, so any exception leaves the return
            ' value Nothing, which the caller tests.
            leerExcelaTabla = dtExcel
        Catch ex As Exception
            MessageBoxes.Show("Archivo de excel desconocido." + vbCrLf + " Necesita cargar una plantilla de excel con el formato correcto." + vbCrLf + ex.Message, "Archivo de excel no válido", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return leerExcelaTabla
    End Function

    ''' <summary>
    ''' Also wired to chbSellar.CheckedChanged, so toggling sealing re-applies these states. The
    ''' request fields are enabled only for the journal type, and the destination is renamed to the
    ''' PL suffix only while rdbPoliza is checked and a destination exists, e.g. C:\out\x.xml with
    ''' RFC text R, year 2016 and month value 3 becomes C:\out\R20163PL.xml.
    ''' </summary>
    Private Sub rdbPoliza_CheckedChanged(sender As Object, e As EventArgs) Handles chbSellar.CheckedChanged, rdbPoliza.CheckedChanged
        lblTipoSolicitud.Enabled = rdbPoliza.Checked
        lblNumOrden.Enabled = rdbPoliza.Checked
        lblNumTramite.Enabled = rdbPoliza.Checked
        cbxTipoSolicitud.Enabled = rdbPoliza.Checked
        txtNumOrden.Enabled = rdbPoliza.Checked
        txtNumTramite.Enabled = rdbPoliza.Checked
        If txtDestino.Text <> "" And rdbPoliza.Checked Then
            txtDestino.Text = Path.GetDirectoryName(txtDestino.Text) & "\" & txtRFC.Text & txtAno.Text & cbxMes.SelectedValue.ToString & "PL.xml"
        End If
    End Sub

    ''' <summary>
    ''' Enables the send type and modification date only for balance. The rename does not test
    ''' rdbBalanza.Checked, so it also runs when balance is being unchecked; the suffix is BN for
    ''' send type N and BC otherwise, matching BuscarRutaXML.
    ''' </summary>
    Private Sub rdbBalanza_CheckedChanged(sender As Object, e As EventArgs) Handles rdbBalanza.CheckedChanged
        lblTipoEnvio.Enabled = rdbBalanza.Checked
        cbxTipoEnvio.Enabled = rdbBalanza.Checked
        dtpFechaMod.Enabled = rdbBalanza.Checked
        If txtDestino.Text <> "" Then
            Dim TipoTipo As String = "BC.xml"
            If cbxTipoEnvio.SelectedValue.ToString = "N" Then
                TipoTipo = "BN.xml"
            End If
            txtDestino.Text = Path.GetDirectoryName(txtDestino.Text) & "\" & txtRFC.Text & txtAno.Text & cbxMes.SelectedValue.ToString & TipoTipo
        End If
    End Sub

    ''' <summary>
    ''' Like the balance handler, it renames the destination to the CT suffix whether catalog is
    ''' being checked or unchecked, provided a destination exists.
    ''' </summary>
    Private Sub rdbCatalogo_CheckedChanged(sender As Object, e As EventArgs) Handles rdbCatalogo.CheckedChanged
        If txtDestino.Text <> "" Then
            txtDestino.Text = Path.GetDirectoryName(txtDestino.Text) & "\" & txtRFC.Text & txtAno.Text & cbxMes.SelectedValue.ToString & "CT.xml"
        End If
    End Sub

    ''' <summary>
    ''' The pattern is not anchored, so the field turns green when any part of the text has three
    ''' capitals, a digit 0 to 6, six more digits, a slash and two digits, e.g. ABC0612345/12; an
    ''' empty field returns to the neutral color taken from cbxEmpresa.
    ''' </summary>
    Private Sub txtNumOrden_TextChanged(sender As Object, e As EventArgs) Handles txtNumOrden.TextChanged
        If txtNumOrden.Text <> "" Then
            Dim Reg As New System.Text.RegularExpressions.Regex("[A-Z]{3}[0-6][0-9][0-9]{5}(/)[0-9]{2}")
            If Reg.IsMatch(txtNumOrden.Text) Then
                txtNumOrden.BackColor = Color.LightGreen
            Else
                txtNumOrden.BackColor = Color.LightSalmon
            End If
        Else
            txtNumOrden.BackColor = cbxEmpresa.BackColor
        End If
    End Sub
    ''' <summary>
    ''' Unanchored, so any run of ten digits passes, an eleven-digit value included; empty text gets
    ''' the neutral color.
    ''' </summary>
    Private Sub txtNumTramite_TextChanged(sender As Object, e As EventArgs) Handles txtNumTramite.TextChanged
        If txtNumTramite.Text <> "" Then
            Dim Reg As New System.Text.RegularExpressions.Regex("[0-9]{10}")
            If Reg.IsMatch(txtNumTramite.Text) Then
                txtNumTramite.BackColor = Color.LightGreen
            Else
                txtNumTramite.BackColor = Color.LightSalmon
            End If
        Else
            txtNumTramite.BackColor = cbxEmpresa.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Green only for numeric text from 2015 to 2099 inclusive, e.g. 2014 and abc are salmon and
    ''' 2015 is green; InformacionCompleta stops unless this is green.
    ''' </summary>
    Private Sub txtAno_TextChanged(sender As Object, e As EventArgs) Handles txtAno.TextChanged
        If IsNumeric(txtAno.Text) Then
            If CInt(txtAno.Text) >= 2015 And CInt(txtAno.Text) <= 2099 Then
                txtAno.BackColor = Color.LightGreen
            Else
                txtAno.BackColor = Color.LightSalmon
            End If
        Else
            txtAno.BackColor = Color.LightSalmon
        End If
    End Sub

    ''' <summary>
    ''' Green when the folder part of the path exists; the file itself need not exist. A bare name
    ''' such as x.xml has an empty folder part, which Directory.Exists rejects, so it turns salmon.
    ''' </summary>
    Private Sub txtDestino_TextChanged(sender As Object, e As EventArgs) Handles txtDestino.TextChanged
        If txtDestino.Text <> "" Then
            If System.IO.Directory.Exists(Path.GetDirectoryName(txtDestino.Text)) Then
                txtDestino.BackColor = Color.LightGreen
            Else
                txtDestino.BackColor = Color.LightSalmon
            End If
        Else
            txtDestino.BackColor = cbxEmpresa.BackColor
        End If
    End Sub

    ''' <summary>
    ''' Anchored pattern: three or four letters from A to Z, Ñ or &amp;, six digits whose third is 0
    ''' or 1 and fifth is 0 to 3, two capitals or digits, then a digit or A; e.g. ABC010203XY1
    ''' matches while lowercase text does not. cbxEmpresa_SelectedIndexChanged overrides this color
    ''' after it sets the text.
    ''' </summary>
    Private Sub txtRFC_TextChanged(sender As Object, e As EventArgs) Handles txtRFC.TextChanged
        Dim Reg As New System.Text.RegularExpressions.Regex("^[A-ZÑ&]{3,4}[0-9]{2}[0-1][0-9][0-3][0-9][A-Z0-9][A-Z0-9][0-9A]$")
        If Reg.IsMatch(txtRFC.Text) Then
            txtRFC.BackColor = Color.LightGreen
        Else
            txtRFC.BackColor = Color.LightSalmon
        End If
    End Sub
End Class
End Namespace
