Namespace MetroBill
Public Class PermisosControl
#Region "Propiedades"
    ''' <summary>
    ''' True only while the Load handler assigns the combo box DataSource and members;
    ''' cbxUsuario_SelectedIndexChanged ignores index changes during that window.
    ''' </summary>
    Private _estaLlenando As Boolean

    Private _Commands As MetroBillCommands
    ''' <summary>
    ''' Setting this binds the save and cancel buttons to the permission commands of the given
    ''' MetroBillCommands, and Nothing unbinds them.
    ''' </summary>
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal Value As MetroBillCommands)
            ' Reference comparison, so assigning the same instance again does not rebind the
            ' buttons.
            If Value Is _Commands Then Return

            Dim oldValue As MetroBillCommands = _Commands
            _Commands = Value
            OnCommandsChanged(oldValue, Value)
        End Set
    End Property

    ''' <summary>
    ''' Only newValue is used. The previous set is passed along for overrides and is otherwise
    ''' ignored here.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If (Not newValue Is Nothing) Then
            Me.saveButton.Command = newValue.PermissionsCommands.Save
            Me.cancelButton.Command = newValue.PermissionsCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub
#End Region

#Region "Logica"
    Sub New()
        InitializeComponent() 'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Guarda los permisos del perfil seleccionado y retorna un boleano que indica si se guardaron con éxito
    ''' </summary>
    Public Function Guardar() As Boolean
        Dim codigo As String = cadenaPermisos()
        Dim Connection = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        ' The row is chosen by the combo box's per_ID value, so a profile must be selected. The
        ' permission string is concatenated directly into the statement text.
        Connection.ejecuta_sentencia("UPDATE cat_perfiles SET per_permisos = '" & codigo & "' WHERE per_ID = " + Me.cbxUsuario.SelectedValue.ToString())
        Dim hayerror As Boolean
        ' Success is judged only by an empty mensaje_de_error after the statement. hayerror
        ' therefore ends up True on success and False on failure, and that is what the function
        ' returns.
        If (Connection.mensaje_de_error = "") Then
            hayerror = True
            MessageBoxes.Show("Se guardó la información con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            hayerror = False
            MessageBoxes.Show("Hubo un error al asignar los permisos", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' The connector is disposed on both the success and the error path before the forced
        ' collection.
        Connection.Dispose()
        GC.Collect()
        Return hayerror
    End Function

    ''' <summary>
    ''' función que devuelve una cadena con todos los permisos otorgados en la ventana
    ''' </summary>
    Private Function cadenaPermisos() As String
        Dim permisos = ""
        If chbTodosLosPermisos.Checked = False Then
            'nodos principales

            For Each nodo As DevComponents.AdvTree.Node In treeCFDI.Nodes
                ' A checked parent contributes only its own name and its children are skipped.
                ' CargarPermisos later checks all of a parent's children when it finds the
                ' parent's name. Example: nodCortes checked gives "Cortes|" rather than
                ' "Cortes|CorDiario|CorPersonalizado|".
                If nodo.Checked Then
                    permisos += nodo.Name.Replace("nod", "") + "|"
                ElseIf nodo.Nodes.Count > 0 Then
                    For Each subNodo As DevComponents.AdvTree.Node In nodo.Nodes
                        If subNodo.Checked Then permisos += subNodo.Name.Replace("nod", "") + "|"
                    Next
                End If
            Next

            ' Same two-level walk as for treeCFDI, appending to the same string in tree order.
            For Each nodo As DevComponents.AdvTree.Node In treeCatalogos.Nodes
                If nodo.Checked Then
                    permisos += nodo.Name.Replace("nod", "") + "|"
                ElseIf nodo.Nodes.Count > 0 Then
                    For Each subNodo As DevComponents.AdvTree.Node In nodo.Nodes
                        If subNodo.Checked Then permisos += subNodo.Name.Replace("nod", "") + "|"
                    Next
                End If
            Next

            ' The third tree is appended last, so the result lists CFDI entries, then catalog
            ' entries, then the rest.
            For Each nodo As DevComponents.AdvTree.Node In treeOtros.Nodes
                If nodo.Checked Then
                    permisos += nodo.Name.Replace("nod", "") + "|"
                ElseIf nodo.Nodes.Count > 0 Then
                    For Each subNodo As DevComponents.AdvTree.Node In nodo.Nodes
                        If subNodo.Checked Then permisos += subNodo.Name.Replace("nod", "") + "|"
                    Next
                End If
            Next
        Else
            ' This marker replaces any individual entries. The selection handler checks for it
            ' with an exact comparison.
            permisos = "TODOS"
        End If
        Return permisos
    End Function

    ''' <summary>
    ''' Only ever sets Checked to True. The caller must clear the trees first, or check marks from
    ''' the previously shown profile remain.
    ''' </summary>
    Private Sub CargarPermisos(ByVal strPermisos As String)
        'nodos principales
        For Each nodo As DevComponents.AdvTree.Node In treeCFDI.Nodes
            ' Matching is by substring, not by splitting on "|". A parent is treated as granted if
            ' its stripped name occurs anywhere in strPermisos, and then all of its children are
            ' checked as well.
            If strPermisos.Contains(nodo.Name.Replace("nod", "")) Then
                nodo.Checked = True
                For Each subNodo As DevComponents.AdvTree.Node In nodo.Nodes
                    subNodo.Checked = True
                Next
            Else
                ' When the parent's name is absent, each child is matched individually by the same
                ' substring test, and the parent stays unchecked.
                For Each subNodo As DevComponents.AdvTree.Node In nodo.Nodes
                    If strPermisos.Contains(subNodo.Name.Replace("nod", "")) Then
                        subNodo.Checked = True
                    End If
                Next
            End If
        Next

        ' Same parent-then-children matching as treeCFDI.
        For Each nodo As DevComponents.AdvTree.Node In treeCatalogos.Nodes
            If strPermisos.Contains(nodo.Name.Replace("nod", "")) Then
                nodo.Checked = True
                For Each subNodo As DevComponents.AdvTree.Node In nodo.Nodes
                    subNodo.Checked = True
                Next
            Else
                For Each subNodo As DevComponents.AdvTree.Node In nodo.Nodes
                    If strPermisos.Contains(subNodo.Name.Replace("nod", "")) Then
                        subNodo.Checked = True
                    End If
                Next
            End If
        Next

        ' Same parent-then-children matching as the other two trees.
        For Each nodo As DevComponents.AdvTree.Node In treeOtros.Nodes
            If strPermisos.Contains(nodo.Name.Replace("nod", "")) Then
                nodo.Checked = True
                For Each subNodo As DevComponents.AdvTree.Node In nodo.Nodes
                    subNodo.Checked = True
                Next
            Else
                For Each subNodo As DevComponents.AdvTree.Node In nodo.Nodes
                    If strPermisos.Contains(subNodo.Name.Replace("nod", "")) Then
                        subNodo.Checked = True
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub PermisosControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A connector is created per call with the connection settings and disposed at the end of
        ' this handler.
        Dim Connection = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

        'llenar el combobox
        _estaLlenando = True
        ' Only rows whose per_estatus is not false are listed. Assigning a DataSource can raise
        ' SelectedIndexChanged, which the flag set just above suppresses.
        Me.cbxUsuario.DataSource = Connection.consultar_tabla("SELECT per_ID, per_descripcion, per_permisos FROM cat_perfiles WHERE per_estatus <> false")
        Me.cbxUsuario.DisplayMember = "per_descripcion"
        Me.cbxUsuario.ValueMember = "per_ID"
        _estaLlenando = False

        ' Going to -1 and then to 0 forces a real index change, so the selection handler runs once
        ' for the first profile even if binding already left the index at 0. The query must return
        ' at least one row for index 0 to exist.
        Me.cbxUsuario.SelectedIndex = -1
        Me.cbxUsuario.SelectedIndex = 0
        Connection.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' function que activa y desactiva todos los permisos basandose en un boleano
    ''' </summary>
    ''' <param name="todos">un boleano que se le asigna a todos los otros permisos</param>
    Private Sub activarTodosPermisos(ByVal todos As Boolean)
        ' Sets every permission node in all three trees to the same value. Parents and children
        ' are assigned directly, so no NodeClick parent/child syncing is involved.
        nodCFDIs.Checked = todos
        nodCFDICancelacion.Checked = todos
        nodCFDIConsulta.Checked = todos
        nodCFDICreacion.Checked = todos
        nodCFDIModificacion.Checked = todos
        nodNomina.Checked = todos
        nodNomBloqueo.Checked = todos
        nodNomConsulta.Checked = todos
        nodNomCreacion.Checked = todos
        nodNomModificacion.Checked = todos
        nodValidador.Checked = todos
        nodCartaPorte.Checked = todos
        nodConstructores.Checked = todos
        nodEmpresas.Checked = todos
        nodEmpBloqueo.Checked = todos
        nodEmpConsulta.Checked = todos
        nodEmpCreacion.Checked = todos
        nodEmpModificacion.Checked = todos
        nodClientes.Checked = todos
        nodCliBloqueo.Checked = todos
        nodCliConsulta.Checked = todos
        nodCliCreacion.Checked = todos
        nodCliModificacion.Checked = todos
        nodProductos.Checked = todos
        nodProdBloqueo.Checked = todos
        nodProdConsulta.Checked = todos
        nodProdCreacion.Checked = todos
        nodProdModificacion.Checked = todos
        nodProveedores.Checked = todos
        nodProvBloqueo.Checked = todos
        nodProvConsulta.Checked = todos
        nodProvCreacion.Checked = todos
        nodProvModificacion.Checked = todos
        nodCortes.Checked = todos
        nodCorDiario.Checked = todos
        nodCorPersonalizado.Checked = todos
        nodUtilerias.Checked = todos
        nodUtilUsuarios.Checked = todos
        nodUtilPermisos.Checked = todos
        nodUtilPerfiles.Checked = todos
        nodUtilImportar.Checked = todos
        nodConfiguraciones.Checked = todos
    End Sub

    ''' <summary>
    ''' Reloads the check marks from the database on every selection instead of using the
    ''' per_permisos column already bound in the DataSource.
    ''' </summary>
    Private Sub cbxUsuario_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxUsuario.SelectedIndexChanged
        ' The And operator evaluates both conditions. The handler acts only when an item is
        ' selected and the Load handler is not filling the combo box.
        If Me.cbxUsuario.SelectedIndex > -1 And _estaLlenando = False Then
            Dim Connection = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Dim strPermisos As String
            strPermisos = Connection.ejecutar_escalar("SELECT per_permisos FROM cat_perfiles WHERE per_ID = " + Me.cbxUsuario.SelectedValue.ToString())

            If (strPermisos = "TODOS") Then
                chbTodosLosPermisos.Checked = True
                activarTodosPermisos(True)
            Else
                chbTodosLosPermisos.Checked = False
                ' Clearing every node first matters because CargarPermisos never unchecks
                ' anything.
                activarTodosPermisos(False)
                CargarPermisos(strPermisos)
            End If

            Connection.Dispose()
            GC.Collect()
        End If
    End Sub

    Private Sub chbTodosLosPermisos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbTodosLosPermisos.Click
        ' Passes the opposite of the Checked value read at click time to activarTodosPermisos.
        If chbTodosLosPermisos.Checked Then
            activarTodosPermisos(False)
        Else
            activarTodosPermisos(True)
        End If
    End Sub

    ''' <summary>
    ''' Handles the CFDI parent and its four children. A click on the parent copies its state to
    ''' every child, and a click on a child recomputes the parent from its siblings.
    ''' </summary>
    Private Sub nodCFDI_NodeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nodCFDICreacion.NodeClick, nodCFDIConsulta.NodeClick, nodCFDIs.NodeClick, nodCFDIModificacion.NodeClick, nodCFDICancelacion.NodeClick
        'check/uncheck the children nodes when parent node is checked/unchecked'
        Dim theNode As DevComponents.AdvTree.Node = CType(sender, DevComponents.AdvTree.Node)
        chbTodosLosPermisos.Checked = False
        ' Having children is what identifies the clicked node as the parent here. The children's
        ' values are copied from nodCFDIs by name.
        If theNode.Nodes.Count > 0 Then
            nodCFDIConsulta.Checked = nodCFDIs.Checked
            nodCFDICreacion.Checked = nodCFDIs.Checked
            nodCFDIModificacion.Checked = nodCFDIs.Checked
            nodCFDICancelacion.Checked = nodCFDIs.Checked
            nodCFDIs.Expand()
        Else
            ' Unchecking any child always unchecks the parent, so a checked parent in
            ' cadenaPermisos means every child is granted.
            If theNode.Checked = False Then
                theNode.Parent.Checked = False
            Else
                ' Starts at True and is ANDed with each sibling's check mark. The parent ends up
                ' checked only if all of its children are checked.
                Dim counter As Boolean = True

                For Each node As DevComponents.AdvTree.Node In theNode.Parent.Nodes
                    counter = counter And node.Checked
                Next

                ' Example: CorDiario already checked and CorPersonalizado just checked gives True
                ' And True And True, so the parent becomes checked. If any sibling is unchecked,
                ' the result is False.
                theNode.Parent.Checked = counter
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same parent/child syncing for the Nomina group and its four children.
    ''' </summary>
    Private Sub nodNomina_NodeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nodNomConsulta.NodeClick, nodNomina.NodeClick, nodNomBloqueo.NodeClick, nodNomCreacion.NodeClick, nodNomModificacion.NodeClick
        'check/uncheck the child nodes when parent node is checked/unchecked'
        Dim theNode As DevComponents.AdvTree.Node = CType(sender, DevComponents.AdvTree.Node)
        chbTodosLosPermisos.Checked = False
        If theNode.Nodes.Count > 0 Then
            nodNomConsulta.Checked = nodNomina.Checked
            nodNomCreacion.Checked = nodNomina.Checked
            nodNomModificacion.Checked = nodNomina.Checked
            nodNomBloqueo.Checked = nodNomina.Checked
            nodNomina.Expand()
        Else
            If theNode.Checked = False Then
                theNode.Parent.Checked = False
            Else
                Dim counter As Boolean = True

                For Each node As DevComponents.AdvTree.Node In theNode.Parent.Nodes
                    counter = counter And node.Checked
                Next

                theNode.Parent.Checked = counter
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same parent/child syncing for the Empresas group and its four children.
    ''' </summary>
    Private Sub nodEmpresas_NodeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nodEmpresas.NodeClick, nodEmpBloqueo.NodeClick, nodEmpConsulta.NodeClick, nodEmpCreacion.NodeClick, nodEmpModificacion.NodeClick
        Dim theNode As DevComponents.AdvTree.Node = CType(sender, DevComponents.AdvTree.Node)
        chbTodosLosPermisos.Checked = False
        If theNode.Nodes.Count > 0 Then
            nodEmpConsulta.Checked = nodEmpresas.Checked
            nodEmpCreacion.Checked = nodEmpresas.Checked
            nodEmpModificacion.Checked = nodEmpresas.Checked
            nodEmpBloqueo.Checked = nodEmpresas.Checked
            nodEmpresas.Expand()
        Else
            If theNode.Checked = False Then
                theNode.Parent.Checked = False
            Else
                Dim counter As Boolean = True

                For Each node As DevComponents.AdvTree.Node In theNode.Parent.Nodes
                    counter = counter And node.Checked
                Next

                theNode.Parent.Checked = counter
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same parent/child syncing for the Clientes group and its four children.
    ''' </summary>
    Private Sub nodClientes_NodeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nodClientes.NodeClick, nodCliBloqueo.NodeClick, nodCliConsulta.NodeClick, nodCliCreacion.NodeClick, nodCliModificacion.NodeClick
        Dim theNode As DevComponents.AdvTree.Node = CType(sender, DevComponents.AdvTree.Node)
        chbTodosLosPermisos.Checked = False
        If theNode.Nodes.Count > 0 Then
            nodCliConsulta.Checked = nodClientes.Checked
            nodCliCreacion.Checked = nodClientes.Checked
            nodCliModificacion.Checked = nodClientes.Checked
            nodCliBloqueo.Checked = nodClientes.Checked
            nodClientes.Expand()
        Else
            If theNode.Checked = False Then
                theNode.Parent.Checked = False
            Else
                Dim counter As Boolean = True

                For Each node As DevComponents.AdvTree.Node In theNode.Parent.Nodes
                    counter = counter And node.Checked
                Next

                theNode.Parent.Checked = counter
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same parent/child syncing for the Productos group and its four children.
    ''' </summary>
    Private Sub nodProductos_NodeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nodProductos.NodeClick, nodProdConsulta.NodeClick, nodProdCreacion.NodeClick, nodProdModificacion.NodeClick, nodProdBloqueo.NodeClick
        Dim theNode As DevComponents.AdvTree.Node = CType(sender, DevComponents.AdvTree.Node)
        chbTodosLosPermisos.Checked = False
        If theNode.Nodes.Count > 0 Then
            nodProdConsulta.Checked = nodProductos.Checked
            nodProdCreacion.Checked = nodProductos.Checked
            nodProdModificacion.Checked = nodProductos.Checked
            nodProdBloqueo.Checked = nodProductos.Checked
            nodProductos.Expand()
        Else
            If theNode.Checked = False Then
                theNode.Parent.Checked = False
            Else
                Dim counter As Boolean = True

                For Each node As DevComponents.AdvTree.Node In theNode.Parent.Nodes
                    counter = counter And node.Checked
                Next

                theNode.Parent.Checked = counter
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same parent/child syncing for the Proveedores group and its four children.
    ''' </summary>
    Private Sub nodProvedores_NodeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nodProveedores.NodeClick, nodProvBloqueo.NodeClick, nodProvConsulta.NodeClick, nodProvCreacion.NodeClick, nodProvModificacion.NodeClick
        Dim theNode As DevComponents.AdvTree.Node = CType(sender, DevComponents.AdvTree.Node)
        chbTodosLosPermisos.Checked = False
        If theNode.Nodes.Count > 0 Then
            nodProvConsulta.Checked = nodProveedores.Checked
            nodProvCreacion.Checked = nodProveedores.Checked
            nodProvModificacion.Checked = nodProveedores.Checked
            nodProvBloqueo.Checked = nodProveedores.Checked
            nodProveedores.Expand()
        Else
            If theNode.Checked = False Then
                theNode.Parent.Checked = False
            Else
                Dim counter As Boolean = True

                For Each node As DevComponents.AdvTree.Node In theNode.Parent.Nodes
                    counter = counter And node.Checked
                Next

                theNode.Parent.Checked = counter
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same syncing for the Cortes group, which has only two children: CorDiario and
    ''' CorPersonalizado.
    ''' </summary>
    Private Sub nodCortes_NodeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nodCorPersonalizado.NodeClick, nodCortes.NodeClick, nodCorDiario.NodeClick
        Dim theNode As DevComponents.AdvTree.Node = CType(sender, DevComponents.AdvTree.Node)
        chbTodosLosPermisos.Checked = False
        If theNode.Nodes.Count > 0 Then
            ' With two children, a click on nodCortes sets both children to its state, and the
            ' fold below needs both children checked to check the parent.
            nodCorDiario.Checked = nodCortes.Checked
            nodCorPersonalizado.Checked = nodCortes.Checked
            nodCortes.Expand()
        Else
            If theNode.Checked = False Then
                theNode.Parent.Checked = False
            Else
                Dim counter As Boolean = True

                For Each node As DevComponents.AdvTree.Node In theNode.Parent.Nodes
                    counter = counter And node.Checked
                Next

                theNode.Parent.Checked = counter
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same parent/child syncing for the Utilerias group and its four children. nodValidador,
    ''' nodCartaPorte, nodConstructores and nodConfiguraciones have no handler here, so they toggle
    ''' without any syncing.
    ''' </summary>
    Private Sub nodUtilerias_NodeClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nodUtilerias.NodeClick, nodUtilImportar.NodeClick, nodUtilPerfiles.NodeClick, nodUtilUsuarios.NodeClick, nodUtilPermisos.NodeClick
        Dim theNode As DevComponents.AdvTree.Node = CType(sender, DevComponents.AdvTree.Node)
        chbTodosLosPermisos.Checked = False
        If theNode.Nodes.Count > 0 Then
            nodUtilUsuarios.Checked = nodUtilerias.Checked
            nodUtilPermisos.Checked = nodUtilerias.Checked
            nodUtilPerfiles.Checked = nodUtilerias.Checked
            nodUtilImportar.Checked = nodUtilerias.Checked
            nodUtilerias.Expand()
        Else
            If theNode.Checked = False Then
                theNode.Parent.Checked = False
            Else
                Dim counter As Boolean = True

                For Each node As DevComponents.AdvTree.Node In theNode.Parent.Nodes
                    counter = counter And node.Checked
                Next

                theNode.Parent.Checked = counter
            End If
        End If
    End Sub
#End Region

End Class
End Namespace
