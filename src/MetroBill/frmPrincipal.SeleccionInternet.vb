' Event handlers and helpers for the main form: they keep the block/unblock buttons for clients,
' suppliers and employees in step with the selected grid row and the company filter, delete a
' company, test internet access, save settings on close, and merge duplicate client records. The
' row handlers read each block button's Tag as its permission flag and the grid's block column as
' the row state. The client and employee handlers skip work while the shared _estaLlenando flag is
' set. remplazaValorXML edits one attribute value in raw XML text by string search rather than by
' parsing.
Imports System.Xml
Imports System.Xml.Schema
Imports Gma.QrCodeNet.Encoding
Imports Gma.QrCodeNet.Encoding.Windows.Forms
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Xml.XPath
Imports System.Web
Imports DevComponents.DotNetBar
Imports clsConectorBD
Imports MetroBill.General
Imports System.Net
Imports System.Data.SqlClient
Imports GeneraPDF
Imports Ticket_Termico1

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    ''' <summary>
    ''' TengoPermiso is always True here, so the button's Enabled state comes only from the Boolean
    ''' kept in its Tag.
    ''' </summary>
    Private Sub dgvClientes_SelectionChanged(sender As Object, e As EventArgs) Handles dgvClientes.SelectionChanged
        Dim TengoPermiso As Boolean = True

        ' Selection events fire while the grid is being filled, and rows or columns may not exist
        ' yet, so nothing is updated until filling ends.
        If _estaLlenando Then
            Return
        End If

        If Me.dgvClientes.CurrentRow Is Nothing Then
            Return
        End If

        ' Blocking is offered only when the list is filtered to one company; the BORR column check
        ' keeps the cell lookup below from failing on a grid built without it.
        If Not Me.chbEmpresaCli.Checked Then
            Me.bbClienteBloquear.Enabled = False
        ElseIf Me.dgvClientes.Columns.Contains("BORR") Then
            Me.bbClienteBloquear.Enabled = TengoPermiso And CBool(Me.bbClienteBloquear.Tag)

            ' An unblocked row shows a cross to block it, and a blocked row shows the undo arrow
            ' to unblock it.
            If Not CBool(Me.dgvClientes.CurrentRow.Cells.Item("BORR").Value) Then
                Me.bbClienteBloquear.Image = My.Resources.cross
                Me.bbClienteBloquear.ImageLarge = My.Resources.cross
                Me.bbClienteBloquear.TooltipText = "Bloquear cliente"
            Else
                Me.bbClienteBloquear.Image = My.Resources.arrow_undo
                Me.bbClienteBloquear.ImageLarge = My.Resources.arrow_undo
                Me.bbClienteBloquear.TooltipText = "Desbloquear cliente"
            End If
        End If

        Me.Refresh()
    End Sub

    Private Sub dgvProveedor_SelectionChanged(sender As Object, e As EventArgs) Handles dgvProveedor.SelectionChanged


        ' Unlike the client and employee handlers, there is no fill flag or column check here, so
        ' the BORRPRV column must exist whenever a row is current.
        If Me.dgvProveedor.CurrentRow Is Nothing Then
            Return
        End If

        If Not CBool(Me.dgvProveedor.CurrentRow.Cells.Item("BORRPRV").Value) Then
            Me.bbProveedorBloquear.Image = My.Resources.cross
            Me.bbProveedorBloquear.ImageLarge = My.Resources.cross
            Me.bbProveedorBloquear.TooltipText = "Bloquear Proveedor"
        Else
            Me.bbProveedorBloquear.Image = My.Resources.arrow_undo
            Me.bbProveedorBloquear.ImageLarge = My.Resources.arrow_undo
            Me.bbProveedorBloquear.TooltipText = "Desbloquear Proveedor"
        End If

        Me.Refresh()
    End Sub
    Private Sub dgvEmpleados_SelectionChanged(sender As Object, e As EventArgs) Handles dgvEmpleados.SelectionChanged
        Dim TengoPermiso As Boolean = True


        If _estaLlenando Then
            Return
        End If

        If Me.dgvEmpleados.CurrentRow Is Nothing Then
            Return
        End If

        ' Same rule as for clients: the block button works only under a single-company filter, and
        ' ColBloqEmp carries each row's block state.
        If Not Me.chbEmpresaEmp.Checked Then
            Me.bbEmpleadoBloquear.Enabled = False
        ElseIf Me.dgvEmpleados.Columns.Contains("ColBloqEmp") Then
            Me.bbEmpleadoBloquear.Enabled = TengoPermiso And CBool(Me.bbEmpleadoBloquear.Tag)

            If Not CBool(Me.dgvEmpleados.CurrentRow.Cells.Item("ColBloqEmp").Value) Then
                Me.bbEmpleadoBloquear.Image = My.Resources.cross
                Me.bbEmpleadoBloquear.ImageLarge = My.Resources.cross
                Me.bbEmpleadoBloquear.TooltipText = "Bloquear empleado"
            Else
                Me.bbEmpleadoBloquear.Image = My.Resources.arrow_undo
                Me.bbEmpleadoBloquear.ImageLarge = My.Resources.arrow_undo
                Me.bbEmpleadoBloquear.TooltipText = "Desbloquear empleado"
            End If
        End If

        Me.Refresh()
    End Sub
    Private Sub bbEmpresaEliminar_Click(sender As Object, e As ClickEventArgs) Handles bbEmpresaEliminar.Click
        ' Deletion is allowed only when the TipoDesarrollo setting is 4 or more; below that the
        ' click does nothing.
        If My.Settings.TipoDesarrollo < 4 Then
            Exit Sub
        End If
        If dgvEmpresa.SelectedRows.Count > 0 Then
            Dim linea As DataGridViewRow = dgvEmpresa.SelectedRows(0)
            If MessageBoxes.Show("¿Desea eliminar permanentemente esta empresa?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = DialogResult.OK Then
                Using l_consulta As New clsEmpresas
                    ' eliminar_empresa returns an empty string on success; any other text is
                    ' treated as the company still having linked data.
                    Dim resultado As String = l_consulta.eliminar_empresa(linea.Cells("CODSUCURSAL").Value.ToString())
                    If resultado = "" Then
                        dgvEmpresa.Refresh()
                        MessageBoxes.Show("Se ha eliminado la empresa con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBoxes.Show("No se puede borrar esta empresa porque tiene información utilizada.", "No se puede eliminar esta empresa", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                    ' The company combo is refilled and buscarEmpresa reloads the list whether or
                    ' not the delete succeeded.
                    l_consulta.colocar_empresas(Me.cbxEmpresa)
                End Using
                buscarEmpresa()
            End If
            GC.Collect()
            linea = Nothing
        End If
    End Sub
    Private Sub bbEmpresaNueva_Click_1(sender As Object, e As ClickEventArgs) Handles bbEmpresaNueva.Click
        ' The button disables itself before running the command, so a second click while it is
        ' disabled is ignored; both branches run the same command.
        If bbEmpresaNueva.Enabled Then
            bbEmpresaNueva.Enabled = False
            If My.Settings.TipoVersion >= 1 Then
                Me._Commands.EnterpriseCommands.New.Execute()
            Else
                _Commands.EnterpriseCommands.New.Execute()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Makes a GET request to a fixed site and returns True only on an HTTP 200 reply; the user
    ''' sees a toast either way, red for 5 seconds on failure and green for 4 seconds on success.
    ''' </summary>
    Public Function tengoInternet() As Boolean
        Dim strExcepcion As String = ""
        Dim sitioPrueba As HttpWebRequest
        Dim respuesta As HttpWebResponse
        Dim resultado As Boolean = False
        Try
            'Si quieres probar con otro sitio, cambia la url de la variable
            sitioPrueba = DirectCast(HttpWebRequest.Create("http://www.google.com"), HttpWebRequest)
            respuesta = DirectCast(sitioPrueba.GetResponse(), HttpWebResponse)
            sitioPrueba.Abort()
            'Si responde sitio web de correcto, es que hay internet en la máquina
            If respuesta.StatusCode = HttpStatusCode.OK Then
                resultado = True
            End If
        Catch ex As WebException
            strExcepcion = ex.Message
            resultado = False
        Catch ex As Exception
            strExcepcion = ex.Message
            resultado = False
        End Try

        If resultado = False Then
            ToastNotification.Show(Me, "No tiene conexión a internet." & vbCrLf & "Por favor verifique el estado de su conexión.", My.Resources.Cancelar32, 5000, eToastGlowColor.Red, eToastPosition.MiddleCenter)
        Else
            ToastNotification.Show(Me, "Conexión a internet exitosa." & vbCrLf & "Este equipo cuenta con conexión a internet.", My.Resources.Aceptar32, 4000, eToastGlowColor.Green, eToastPosition.MiddleCenter)
        End If


        Return resultado
    End Function
    Private Sub btnProbarInternet_Click(sender As Object, e As EventArgs) Handles btnProbarInternet.Click
        tengoInternet()
    End Sub

    Private Sub txtCorreo_Enter(sender As Object, e As EventArgs) Handles txtCorreo.Enter
        ' The saved address list is loaded only when the CurrentMails setting exists.
        If My.Settings.CurrentMails IsNot Nothing Then
            cargarCorreosActuales()
        End If
    End Sub
    Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' Only a user or owner close asks for confirmation, and only while the metro shell's
            ' settings button is hidden; other close reasons skip the prompt.
            If e.CloseReason = CloseReason.FormOwnerClosing Or e.CloseReason = CloseReason.UserClosing Then
                If Not metroShell1.SettingsButtonVisible Then
                    If MessageBoxes.Show("¿Está seguro que desea cerrar " & My.Settings.NombreProducto & " ?",
                    "Cerrando sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                        e.Cancel = True
                    End If
                End If

                ' The first-run flag is cleared on a user or owner close even if the user
                ' cancelled it.
                If My.Settings.EsPrimeraVez Then
                    My.Settings.EsPrimeraVez = False
                End If

            End If
            ' Settings are saved on every FormClosing event, including cancelled closes, and any
            ' error is only logged so closing is not blocked.
            Settings.Default.Save()
            clsConfiguracion.GuardarConfiguracionArchivo()
        Catch ex As Exception
            MessageBoxes.Log("Error al guardar variables globales.", ex.Message)
        End Try

    End Sub

    Private Sub buscarClientes(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs)


    End Sub
    Private Sub cbxSerie_TextChanged(sender As Object, e As MouseEventArgs) Handles cbxSerie.MouseUp

    End Sub
    Private Sub buscarClientes(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabClientes.CheckedChanged, bbClienteBuscar.Click


    End Sub

    Private Sub chbEmpresaCli_CheckedChanged(sender As Object, e As EventArgs) Handles chbEmpresaCli.CheckedChanged
        Dim TengoPermiso As Boolean = True

        ' Exits before the grid has columns, because the CliEmpresa lookup below would fail on an
        ' empty column set.
        If Me.dgvClientes.Columns.Count <= 0 Then
            Exit Sub
        End If
        ' When filtered to one company, the company column is redundant and hidden, and the combo
        ' and block button follow their Tag permissions; unfiltered, both are disabled and the
        ' column shown.
        If Me.chbEmpresaCli.Checked Then
            Me.cbxEmpresaCli.Enabled = TengoPermiso And CBool(Me.cbxEmpresaCli.Tag)
            Me.dgvClientes.Columns("CliEmpresa").Visible = False
            Me.bbClienteBloquear.Enabled = TengoPermiso And CBool(Me.bbClienteBloquear.Tag)
        Else
            Me.cbxEmpresaCli.Enabled = False
            Me.dgvClientes.Columns("CliEmpresa").Visible = True
            Me.bbClienteBloquear.Enabled = False
        End If

    End Sub

    Private Sub chbEmpresaEmp_CheckedChanged(sender As Object, e As EventArgs) Handles chbEmpresaEmp.CheckedChanged
        Dim TengoPermiso As Boolean = True

        ' Same pattern as the client filter, using the empresaEmp column and the employee
        ' controls.
        If Me.dgvEmpleados.Columns.Count <= 0 Then
            Exit Sub
        End If
        If Me.chbEmpresaEmp.Checked Then
            Me.cbxEmpresaEmp.Enabled = TengoPermiso And CBool(Me.cbxEmpresaEmp.Tag)
            Me.dgvEmpleados.Columns("empresaEmp").Visible = False
            Me.bbEmpleadoBloquear.Enabled = TengoPermiso And CBool(Me.bbEmpleadoBloquear.Tag)

        Else
            Me.cbxEmpresaEmp.Enabled = False
            Me.dgvEmpleados.Columns("empresaEmp").Visible = True
            Me.bbEmpleadoBloquear.Enabled = False
        End If

    End Sub

    Private Sub buscarClientesClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles bbClienteBuscar.Click, tabClientes.CheckedChanged

    End Sub
    Private Sub buscarEmpleados(ByVal sender As Object, ByVal e As System.EventArgs) Handles buscarEmpleadoButton.Click, bbEmpleadoBuscar.Click

    End Sub
    Private Function remplazaValorXML(ByVal xml As String, ByVal atributo As String, ByVal nodo As String, ByVal nuevoValor As String) As String
        Dim inicio As Integer = 0
        Dim fin As Integer = 0
        Dim lugarNodo As Integer = 0

        ' The attribute name becomes the search key with a leading space and an opening quote,
        ' e.g. "Total" becomes ` Total="`, so it will not match a longer name that only ends with
        ' it.
        atributo = " " + atributo + "="""


        ' With an empty nodo, lugarNodo stays 0 and the search starts at the beginning of the
        ' text; otherwise it starts at the first ":nodo", so the node must carry a namespace
        ' prefix.
        If String.IsNullOrEmpty(nodo) = False Then
            lugarNodo = xml.IndexOf(":" + nodo)
        End If

        If lugarNodo < 0 Then
            Return xml
        End If

        ' Example: in `<cfdi:Comprobante Total="10.00">` with nodo "Comprobante", lugarNodo is 5,
        ' the key is found at 17, so inicio is 25; the closing quote is at 30, and Remove(25, 5)
        ' then Insert("12.50") gives Total="12.50".
        inicio = xml.IndexOf(atributo, lugarNodo) + atributo.Length

        ' A missing attribute makes IndexOf return -1, which leaves inicio at the key length minus
        ' one; that is caught here, and the error text is stored in
        ' clsConfiguracion._MensajeError.
        If inicio < atributo.Length Then
            clsConfiguracion._MensajeError = "No se encontro el atributo: " & atributo & vbLf
            Return xml
        End If

        fin = xml.IndexOf("""", inicio)

        xml = xml.Remove(inicio, fin - inicio)
        xml = xml.Insert(inicio, nuevoValor)

        Return xml

    End Function
    Private Sub btnEncinas_Click(sender As Object, e As EventArgs) Handles btnEncinas.Click
        Dim cBd As clsConectorBD.clsConectorBD
        Dim dtClientes As DataTable
        Dim IdMin As Integer, IdMax As Integer

        cBd = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        ' Each returned row is one RFC shared by more than one client.
        dtClientes = cBd.consultar_tabla("SELECT cli_rfc AS Rfc, COUNT(*) AS Total FROM cat_clientes GROUP BY cli_rfc HAVING COUNT(*) > 1")

        ' For each such RFC, documents in top_cfd move from the highest client ID to the lowest,
        ' then the highest-ID client is deleted; with three rows for one RFC, one pass leaves the
        ' lowest and the middle rows.
        For i As Integer = 0 To dtClientes.Rows.Count - 1
            IdMin = CInt(cBd.ejecutar_escalar("SELECT MIN(cli_ID) FROM cat_clientes WHERE cli_rfc = '" & dtClientes.Rows(i)("Rfc").ToString().Replace("'", "''") & "'"))
            IdMax = CInt(cBd.ejecutar_escalar("SELECT MAX(cli_ID) FROM cat_clientes WHERE cli_rfc = '" & dtClientes.Rows(i)("Rfc").ToString().Replace("'", "''") & "'"))

            cBd.ejecuta_sentencia("UPDATE top_cfd SET cfdi_clienteID = " & IdMin.ToString() & " WHERE cfdi_clienteID = " & IdMax.ToString())
            cBd.ejecuta_sentencia("DELETE FROM cat_clientes WHERE cli_ID = " & IdMax.ToString())
        Next

        ' The number reported is the count of duplicated RFC groups, which equals the rows deleted
        ' because each group loses exactly one row.
        MessageBox.Show("Se eliminaron " & dtClientes.Rows.Count.ToString() & " registros", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub Exportar(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.ClickEventArgs)

    End Sub

    Public Delegate Sub DelLBLFoliosResumen(ByVal texto As String)

    ''' <summary>
    ''' Values start at 1, so the enum's default value 0 matches no named color.
    ''' </summary>
    Public Enum ProgressBarColor
        Green = 1
        Red = 2
        Yellow = 3
    End Enum

End Class
End Namespace
