' Lets the user enter addresses for a company and its branches, check that a certificate, private
' key and password match, delete invoice series rows, create, edit and delete branches, and drag
' label text into the pagaré box. The shared flag _estaLlenando is raised whenever code fills the
' address combos, so the cascading SelectedIndexChanged handlers skip their refills. Choosing a
' state loads its municipalities, and choosing a municipality loads its colonias and localities. A
' validated postal code fills all of these at once. btnGuardarSuc.Tag decides between insert and
' update, and _sucursalEliminada tells the delete button whether the user confirmed.
Imports System.Drawing.Printing
Imports DescargaMasivaXML

Namespace MetroBill
Partial Public Class EmpresaNuevaControl
    Inherits UserControl

    ''' <summary>
    ''' Runs after txtCP passes validation. A successful lookup fills the country, state, locality
    ''' and municipality and the colonia list. A failed lookup leaves every field as it was.
    ''' </summary>
    Private Sub BuscarCodigoPostal() Handles txtCP.Validated
        ' The length test alone already excludes an empty code, so a 4-character entry such as
        ' "0601" skips the lookup entirely.
        If txtCP.Text <> "" And txtCP.Text.Length = 5 Then
            Dim result As New clsBusquedaDomicilio
            result.obtener_ubicacion(txtCP.Text)
            ' An empty mensajeDeError is the only success signal checked. On any error nothing on
            ' screen changes, but the object is still disposed below.
            If result.mensajeDeError = "" Then
                txtPais.Text = "México"
                ' Setting Text on a combo can select a matching item and raise
                ' SelectedIndexChanged. With the flag up, the municipality and colonia handlers
                ' don't refill lists over the values the lookup just set.
                _estaLlenando = True
                With result
                    cbxEstado.Text = .entidadFederativa
                    cbxLocalidad.Text = .localidad
                    cbxMunicipio.Text = .municipio
                    ' Colonias are loaded from the postal code rather than from state and
                    ' municipality, so only the colonias of that code are offered.
                    result.LlenarColoniaPorCodigo(txtCP.Text, cbxColonia)
                End With
                _estaLlenando = False
            End If
            ' Dispose and the forced collection run whether or not the lookup succeeded.
            result.Dispose()
            GC.Collect()
        End If
    End Sub


    ''' <summary>
    ''' States load lazily the first time the combo gets focus. The Items.Count check makes this
    ''' happen once, because later focus events find the list already filled.
    ''' </summary>
    Private Sub cbxEstado_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEstado.GotFocus
        If cbxEstado.Items.Count = 0 Then
            With New clsBusquedaDomicilio
                _estaLlenando = True
                .LlenarEstado(cbxEstado)
                _estaLlenando = False
                .Dispose()
                GC.Collect()
            End With
        End If
    End Sub

    Private Sub cbxEstado_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEstado.SelectedIndexChanged
        ' An index of -1 (text cleared or not matching an item) or a programmatic fill skips the
        ' reload, so only a real user selection replaces the municipality list.
        If cbxEstado.SelectedIndex > -1 And _estaLlenando = False Then
            With New clsBusquedaDomicilio
                _estaLlenando = True
                .LlenarMunicipio(cbxEstado.Text, cbxMunicipio)
                _estaLlenando = False
                .Dispose()
                GC.Collect()
            End With
        End If
    End Sub

    Private Sub cbxMunicipio_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxMunicipio.SelectedIndexChanged
        ' Colonias and localities are both keyed by the state text and municipality text, so the
        ' state must already be set for the lists to be right.
        If cbxMunicipio.SelectedIndex > -1 And _estaLlenando = False Then
            With New clsBusquedaDomicilio
                _estaLlenando = True
                .LlenarColonia(cbxEstado.Text, cbxMunicipio.Text, cbxColonia)
                .LlenarLocalidad(cbxEstado.Text, cbxMunicipio.Text, cbxLocalidad)
                _estaLlenando = False
                .Dispose()
                GC.Collect()
            End With
        End If
    End Sub
    ' *** Sucursales *** '

    Private Sub BuscarCodigoPostalSuc() Handles txtCPSuc.Validated
        ' Same flow as BuscarCodigoPostal for the branch controls, written as a guard clause.
        ' Either an empty code or any length other than 5 exits before a lookup object is created.
        If txtCPSuc.Text = "" Or txtCPSuc.Text.Length <> 5 Then
            Exit Sub
        End If
        Dim result As New clsBusquedaDomicilio
        result.obtener_ubicacion(txtCPSuc.Text)
        If result.mensajeDeError = "" Then
            txtPaisSuc.Text = "México"
            ' Guards the branch combos, just as the company lookup does, against their own
            ' cascading handlers while the lookup result is written in.
            _estaLlenando = True
            With result
                cbxEstadoSuc.Text = .entidadFederativa
                cbxLocalidadSuc.Text = .localidad
                cbxMunicipioSuc.Text = .municipio
                result.LlenarColoniaPorCodigo(txtCPSuc.Text, cbxColoniaSuc)
            End With
            _estaLlenando = False
        End If
        result.Dispose()
        GC.Collect()
    End Sub

    Private Sub cbxEstadoSuc_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEstadoSuc.GotFocus
        ' Lazy one-time load of the branch state list, mirroring cbxEstado_GotFocus.
        If cbxEstadoSuc.Items.Count = 0 Then
            With New clsBusquedaDomicilio
                _estaLlenando = True
                .LlenarEstado(cbxEstadoSuc)
                _estaLlenando = False
                .Dispose()
                GC.Collect()
            End With
        End If
    End Sub

    Private Sub cbxEstadoSuc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxEstadoSuc.SelectedIndexChanged
        ' Refills branch municipalities only on a real user selection. A -1 index or the fill flag
        ' skips it.
        If cbxEstadoSuc.SelectedIndex > -1 And _estaLlenando = False Then
            With New clsBusquedaDomicilio
                _estaLlenando = True
                .LlenarMunicipio(cbxEstadoSuc.Text, cbxMunicipioSuc)
                _estaLlenando = False
                .Dispose()
                GC.Collect()
            End With
        End If
    End Sub

    Private Sub cbxMunicipioSuc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxMunicipioSuc.SelectedIndexChanged
        ' Loads branch colonias and localities from the current branch state and municipality
        ' text.
        If cbxMunicipioSuc.SelectedIndex > -1 And _estaLlenando = False Then
            With New clsBusquedaDomicilio
                _estaLlenando = True
                .LlenarColonia(cbxEstadoSuc.Text, cbxMunicipioSuc.Text, cbxColoniaSuc)
                .LlenarLocalidad(cbxEstadoSuc.Text, cbxMunicipioSuc.Text, cbxLocalidadSuc)
                _estaLlenando = False
                .Dispose()
                GC.Collect()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Re-evaluates the credential status whenever a path or password changes or the CFDI tab is
    ''' clicked. The checks are staged: the passwords must match, then the key must open with the
    ''' password, then the certificate must pair with the key.
    ''' </summary>
    Private Sub txtArchivoCertificado_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtArchivoCertificado.TextChanged, txtArchivoLlavePrivada.TextChanged, txtContrasena.TextChanged, txtConfirmar.TextChanged, tabDatosCFDI.Click
        ' While forms are being filled in code, the label is left untouched, but the color
        ' indicator below is still refreshed.
        If Not _estaLlenando Then
            ' If either password box is empty, the label is cleared. It is still set to red, so
            ' the next message written without a color change would show red.
            If txtContrasena.Text <> "" And txtConfirmar.Text <> "" Then
                If txtContrasena.Text = txtConfirmar.Text Then
                    Dim result As New clsEvlaFen
                    ' Once the password opens the key, the pair check runs only if both paths are
                    ' filled. For example, a correct password with an empty certificate path stays
                    ' at "Contraseña correcta".
                    If result.validar_llave(txtArchivoLlavePrivada.Text, txtContrasena.Text) Then
                        lblResultadoAutenticacion.ForeColor = Color.Green
                        lblResultadoAutenticacion.Text = "Contraseña correcta"

                        If txtArchivoCertificado.Text <> "" And txtArchivoLlavePrivada.Text <> "" Then
                            If result.validar_certificado_y_llave(txtArchivoCertificado.Text, txtArchivoLlavePrivada.Text, txtContrasena.Text) Then
                                lblResultadoAutenticacion.ForeColor = Color.Green
                                lblResultadoAutenticacion.Text = "Certificado y llave correctos"
                            Else
                                lblResultadoAutenticacion.ForeColor = Color.Red
                                lblResultadoAutenticacion.Text = "Asociación incorrecta de certificados"
                            End If
                        End If

                    Else
                        lblResultadoAutenticacion.ForeColor = Color.Red
                        lblResultadoAutenticacion.Text = "Contraseña incorrecta"
                    End If

                Else
                    lblResultadoAutenticacion.ForeColor = Color.Red
                    lblResultadoAutenticacion.Text = "Las contraseñas no coinciden"
                End If
            Else
                lblResultadoAutenticacion.ForeColor = Color.Red
                lblResultadoAutenticacion.Text = ""
            End If
        End If
        ' Runs on every trigger, including those ignored above, so the indicator reflects the
        ' current field state.
        IndicadorDeColores()
    End Sub


    ''' <summary>
    ''' Removes the current series row after confirmation. It refuses when the grid has one row or
    ''' fewer, or when the current row is the uncommitted new row, which DataGridView cannot remove.
    ''' </summary>
    Private Sub EliminarRenglon()
        If dgvSeries.RowCount <= 1 Then Exit Sub
        If dgvSeries.CurrentRow.IsNewRow Then Exit Sub
        If MessageBoxes.Show("¿Desea eliminar esta serie?", "Confirme acción", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        dgvSeries.Rows.RemoveAt(dgvSeries.CurrentRow.Index)
    End Sub


    Private Sub dgvSeries_CellClick(ByVal sender As Object, _
                    ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvSeries.CellClick
        ' Header clicks report RowIndex -1 and are ignored.
        If e.RowIndex >= 0 Then
            With dgvSeries.Rows.Item(e.RowIndex)
                Select Case e.ColumnIndex
                    ' The case compares the clicked column with the index of the "eliminar"
                    ' column, so only clicks in that column delete. The deletion acts on
                    ' CurrentRow, not on e.RowIndex.
                    Case .Cells("eliminar").ColumnIndex
                        EliminarRenglon()
                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' Handling DataError keeps DataGridView from showing its default error dialog. Bad cell values
    ''' are silently ignored.
    ''' </summary>
    Private Sub dgvSeries_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvSeries.DataError

    End Sub

    ' *** Sucursales *** '

    Private Sub cbxSucursales_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxSucursales.SelectedIndexChanged
        ' A False Tag puts the save button in update mode for the selected branch.
        ' btnGuardarSuc_Click reads it with CBool.
        btnGuardarSuc.Tag = False
        habilitaCamposSucursales(True)
        obtenerDatosSucursal()
        btnEliminarSuc.Enabled = True
    End Sub

    Private Sub obtenerDatosSucursal()
        Dim sucursal As Integer = 0
        ' Returns without touching the fields when SelectedValue is not a number, such as when
        ' nothing is selected.
        If IsNumeric(cbxSucursales.SelectedValue) = False Then
            Exit Sub
        End If
        Using cls As New clsSucursales
            cls.obtener_datos(cbxSucursales.SelectedValue)
            txtNombreSuc.Text = cls.nombre
            txtEsloganSuc.Text = cls.eslogan
            txtTelefonoSuc.Text = cls.telefono
            txtPaginaWebSuc.Text = cls.paginaWeb
            txtCorreoSuc.Text = cls.correo
            txtCalleSuc.Text = cls.calle
            txtNoExtSuc.Text = cls.noExterior
            txtNoIntSuc.Text = cls.noInterior
            txtPaisSuc.Text = cls.pais
            txtReferenciaSuc.Text = cls.referencia
            ' Address fields are written with the flag up, so the stored state, municipality,
            ' colonia and locality aren't overwritten by cascading list reloads.
            _estaLlenando = True
            txtCPSuc.Text = cls.codigoPostal
            cbxEstadoSuc.Text = cls.estado
            cbxMunicipioSuc.Text = cls.municipio
            cbxColoniaSuc.Text = cls.colonia
            cbxLocalidadSuc.Text = cls.localidad
            _estaLlenando = False
            txtRutaLogoSuc.Text = cls.rutaLogo
            ' The logo checkbox mirrors whether a path is stored. A stored path that doesn't exist
            ' on disk raises an error box and loads no image, but the path stays in the text box.
            chbLogoSuc.Checked = (txtRutaLogoSuc.Text <> "")
            If System.IO.File.Exists(cls.rutaLogo) Then
                pibLogoSuc.ImageLocation = cls.rutaLogo
            ElseIf txtRutaLogoSuc.Text <> "" Then
                MessageBoxes.Show("No se encuentra la ruta del logo especificada", _
                "Error al cargar logo sucursal", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Enables or disables every branch field together. With limpiar, it also resets them for a new
    ''' entry, with the country defaulting to "México".
    ''' </summary>
    Private Sub habilitaCamposSucursales(ByVal mostrar As Boolean, Optional ByVal limpiar As Boolean = False)
        txtNombreSuc.Enabled = mostrar
        txtTelefonoSuc.Enabled = mostrar
        txtEsloganSuc.Enabled = mostrar
        txtPaginaWebSuc.Enabled = mostrar
        txtCorreoSuc.Enabled = mostrar

        txtCalleSuc.Enabled = mostrar
        txtNoExtSuc.Enabled = mostrar
        txtNoIntSuc.Enabled = mostrar
        txtPaisSuc.Enabled = mostrar
        txtReferenciaSuc.Enabled = mostrar
        ' The flag is held while the address controls change state, so their handlers can't refill
        ' lists meanwhile.
        _estaLlenando = True
        txtCPSuc.Enabled = mostrar
        cbxEstadoSuc.Enabled = mostrar
        cbxMunicipioSuc.Enabled = mostrar
        cbxColoniaSuc.Enabled = mostrar
        cbxLocalidadSuc.Enabled = mostrar
        _estaLlenando = False
        txtRutaLogoSuc.Enabled = mostrar
        btnLogoSuc.Enabled = mostrar

        If limpiar Then
            txtNombreSuc.Text = ""
            txtTelefonoSuc.Text = ""
            txtEsloganSuc.Text = ""
            txtPaginaWebSuc.Text = ""
            txtCorreoSuc.Text = ""

            txtCalleSuc.Text = ""
            txtNoExtSuc.Text = ""
            txtNoIntSuc.Text = ""
            txtPaisSuc.Text = "México"
            txtReferenciaSuc.Text = ""
            txtCPSuc.Text = ""
            ' These clears run with the flag down. Clearing the text leaves SelectedIndex at -1,
            ' so the cascading handlers' index check still skips any reload.
            cbxEstadoSuc.Text = ""
            cbxMunicipioSuc.Text = ""
            cbxColoniaSuc.Text = ""
            cbxLocalidadSuc.Text = ""
            txtRutaLogoSuc.Text = ""
            ' Resets the logo path background to match an ordinary text box.
            txtRutaLogoSuc.BackColor = txtCPSuc.BackColor
            pibLogoSuc.Image = Nothing
        End If
    End Sub

    Private Sub btnNuevaSuc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNuevaSuc.Click
        habilitaCamposSucursales(True, True)
        ' A True Tag makes the next save an insert. Delete is disabled because the blank form
        ' isn't yet a stored branch.
        btnGuardarSuc.Tag = True
        btnEliminarSuc.Enabled = False
        btnGuardarSuc.Enabled = True
        stcSucursales.SelectedTab = stiGeneralesSuc
        txtNombreSuc.Focus()
        txtNombreSuc.Select()
    End Sub

    ''' <summary>
    ''' Checks the required fields in a fixed order: name, street, country, postal code, state,
    ''' municipality. It stops at the first empty one, shows a red toast for 4000 ms, switches to
    ''' that field's tab and focuses it. Colonia, locality and the other fields are optional.
    ''' </summary>
    Private Function CamposValidosSucursal() As Boolean
        If txtNombreSuc.Text = "" Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Nombre de sucursal vacío" & vbNewLine & _
                            "Es necesario definir un nombre de la sucursal.", My.Resources.Resources.advertencia32, 4000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            stcSucursales.SelectedTab = stiGeneralesSuc
            txtNombreSuc.Select()
            txtNombreSuc.Focus()
            Return False
        End If
        If txtCalleSuc.Text = "" Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Calle de sucursal vacía" & vbNewLine & _
                            "Es necesario definir una calle para la sucursal.", My.Resources.Resources.advertencia32, 4000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            stcSucursales.SelectedTab = stiDireccionSuc
            txtCalleSuc.Select()
            txtCalleSuc.Focus()
            Return False
        End If
        If txtPaisSuc.Text = "" Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "País de sucursal vacío" & vbNewLine & _
                            "Es necesario definir un país para la sucursal.", My.Resources.Resources.advertencia32, 4000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            stcSucursales.SelectedTab = stiDireccionSuc
            txtPaisSuc.Select()
            txtPaisSuc.Focus()
            Return False
        End If
        If txtCPSuc.Text = "" Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Código postal de sucursal vacío" & vbNewLine & _
                            "Es necesario definir un código postal para la sucursal.", My.Resources.Resources.advertencia32, 4000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            stcSucursales.SelectedTab = stiDireccionSuc
            txtCPSuc.Select()
            txtCPSuc.Focus()
            Return False
        End If

        If cbxEstadoSuc.Text = "" Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Estado de sucursal vacío" & vbNewLine & _
                            "Es necesario definir un estado para la sucursal.", My.Resources.Resources.advertencia32, 4000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            stcSucursales.SelectedTab = stiDireccionSuc
            cbxEstadoSuc.Select()
            cbxEstadoSuc.Focus()
            Return False
        End If
        If cbxMunicipioSuc.Text = "" Then
            DevComponents.DotNetBar.ToastNotification.Show(Me, "Municipio de sucursal vacío" & vbNewLine & _
                            "Es necesario definir un municipio para la sucursal.", My.Resources.Resources.advertencia32, 4000, DevComponents.DotNetBar.eToastGlowColor.Red, DevComponents.DotNetBar.eToastPosition.BottomCenter)
            stcSucursales.SelectedTab = stiDireccionSuc
            cbxMunicipioSuc.Select()
            cbxMunicipioSuc.Focus()
            Return False
        End If

        Return True
    End Function

    Private Sub insertarSucursal()
        Dim result As New clsSucursales
        Dim ruta As String = txtRutaLogoSuc.Text
        ' With the logo checkbox cleared, an empty path is stored even if the text box still holds
        ' one.
        If Not chbLogoSuc.Checked Then
            ruta = ""
        End If
        ' The new branch is tied to txtSucursal.Text as its first argument. The remaining fields
        ' follow in the positional order insertar_sucursal expects.
        result.insertar_sucursal(txtSucursal.Text, txtNombreSuc.Text, txtEsloganSuc.Text, txtTelefonoSuc.Text, txtPaginaWebSuc.Text, _
                                     txtCorreoSuc.Text, _
                                     txtCalleSuc.Text, txtNoExtSuc.Text, txtNoIntSuc.Text, cbxColoniaSuc.Text, cbxLocalidadSuc.Text, _
                                     txtReferenciaSuc.Text, cbxMunicipioSuc.Text, cbxEstadoSuc.Text, txtPaisSuc.Text, txtCPSuc.Text, ruta)
        ' Success is judged only by an empty mensajeDeError. Either way the object is disposed
        ' afterwards.
        If result.mensajeDeError = "" Then
            MessageBoxes.Show("Datos guardados con éxito", "Aviso del sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
            stcSucursales.SelectedTab = stiGeneralesSuc
            txtNombreSuc.Focus()
            txtNombreSuc.Select()
        Else
            MessageBoxes.Show(result.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        result.Dispose()
    End Sub
    Private Sub actualizarSucursal()
        Dim result As New clsSucursales
        Dim ruta As String = txtRutaLogoSuc.Text
        If Not chbLogoSuc.Checked Then
            ruta = ""
        End If
        ' Updates the branch whose id is the combo's SelectedValue, with the same logo-path rule
        ' and argument order as the insert.
        result.actualizar_sucursal(cbxSucursales.SelectedValue, txtNombreSuc.Text, txtEsloganSuc.Text, txtTelefonoSuc.Text, txtPaginaWebSuc.Text, _
                                     txtCorreoSuc.Text, _
                                     txtCalleSuc.Text, txtNoExtSuc.Text, txtNoIntSuc.Text, cbxColoniaSuc.Text, cbxLocalidadSuc.Text, _
                                     txtReferenciaSuc.Text, cbxMunicipioSuc.Text, cbxEstadoSuc.Text, txtPaisSuc.Text, txtCPSuc.Text, ruta)
        If result.mensajeDeError = "" Then
            MessageBoxes.Show("Cambios guardados con éxito", "Aviso del sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBoxes.Show(result.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        result.Dispose()
    End Sub
    Private _sucursalEliminada As Boolean
    Private Sub eliminaSucursal()
        ' The flag is reset at each call and set as soon as the user confirms, before the delete
        ' runs. It records the confirmation, not the outcome of eliminar_sucursal.
        _sucursalEliminada = False
        If MessageBoxes.Show("¿Está seguro que desea eliminar esta sucursal?", "Aviso del sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            _sucursalEliminada = True
            Dim result As New clsSucursales
            result.eliminar_sucursal(Me.cbxSucursales.SelectedValue.ToString)
            If result.mensajeDeError = "" Then
                MessageBoxes.Show("Sucursal eliminada con éxito", "Aviso del sistema", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBoxes.Show(result.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            result.Dispose()
        End If
    End Sub
    Private Sub btnGuardarSuc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGuardarSuc.Click
        ' The Tag, set by btnNuevaSuc or the branch selection, picks insert or update. Both paths
        ' validate first and stop on the first missing field.
        If CBool(btnGuardarSuc.Tag) Then
            If Not CamposValidosSucursal() Then
                Exit Sub
            Else
                insertarSucursal()
                ' After an insert, the branch combo is reloaded so the new branch appears. An
                ' update doesn't reload the list.
                Using cls As New clsSucursales
                    cls.colocar_sucursales(cbxSucursales, txtSucursal.Text)
                End Using
            End If
        Else
            If Not CamposValidosSucursal() Then
                Exit Sub
            Else
                actualizarSucursal()
            End If
        End If
    End Sub

    Private Sub btnEliminarSuc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEliminarSuc.Click
        eliminaSucursal()
        ' A declined confirmation leaves the form as it was. Any confirmed delete clears and
        ' disables the fields, reloads the list and disables both buttons until a branch is chosen
        ' or a new one started.
        If Not _sucursalEliminada Then Exit Sub
        habilitaCamposSucursales(False, True)
        Using cls As New clsSucursales
            cls.colocar_sucursales(cbxSucursales, txtSucursal.Text)
        End Using
        btnEliminarSuc.Enabled = False
        btnGuardarSuc.Enabled = False
    End Sub

    ''' <summary>
    ''' Starts a drag on one of the pagaré labels and records the grab point inside the label.
    ''' </summary>
    Private Sub LabelX49_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelX47.MouseDown, LabelX48.MouseDown, LabelX49.MouseDown, LabelX50.MouseDown, LabelX51.MouseDown, LabelX52.MouseDown, LabelX53.MouseDown
        Dragging = True
        cursorX = e.X
        CursorY = e.Y
    End Sub
    ''' <summary>
    ''' Ends the drag. If the label's center lands inside txtPagare, its text is appended and the
    ''' caret moves to the end. The outer test covers both horizontal bounds and the bottom edge,
    ''' and the inner test covers the top edge.
    ''' </summary>
    Private Sub LabelX49_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelX47.MouseUp, LabelX48.MouseUp, LabelX49.MouseUp, LabelX50.MouseUp, LabelX51.MouseUp, LabelX52.MouseUp, LabelX53.MouseUp
        Dragging = False
        Dim c As Control = DirectCast(sender, Control)
        If c.Location.X + c.Width / 2 < txtPagare.Location.X + txtPagare.Size.Width And c.Location.X + c.Width / 2 > txtPagare.Location.X And _
        c.Location.Y + c.Height / 2 < txtPagare.Location.Y + txtPagare.Size.Height Then
            If c.Location.Y + c.Height / 2 > txtPagare.Location.Y Then
                txtPagare.Text += c.Text
                txtPagare.Select(txtPagare.TextLength, 0)
            End If
            ' Both branches snap the label back to its home position, stored in Tag as "x,y". For
            ' example, Tag "120,40" gives Point(120, 40).
            c.Location = New Point(CInt(c.Tag.ToString.Split(",")(0)), CInt(c.Tag.ToString.Split(",")(1)))
        Else
            c.Location = New Point(CInt(c.Tag.ToString.Split(",")(0)), CInt(c.Tag.ToString.Split(",")(1)))
        End If
    End Sub

    Private Sub LabelX49_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelX47.MouseMove, LabelX48.MouseMove, LabelX49.MouseMove, LabelX50.MouseMove, LabelX51.MouseMove, LabelX52.MouseMove, LabelX53.MouseMove
        If Dragging Then
            Dim c As Control = DirectCast(sender, Control)
            ' Mouse coordinates are relative to the moving label, so adding the offset from the
            ' grab point keeps the label under the cursor. Grabbed at X 10, a move reported at X
            ' 14 shifts Left by 4.
            c.Left = c.Left + e.X - cursorX
            c.Top = c.Top + e.Y - CursorY
            c.BringToFront()
        End If
    End Sub

End Class
End Namespace
