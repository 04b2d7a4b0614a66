' Lets the user pick a licence file, copies it next to the executable as Licencia.lic, and loads
' it through clsLicencia to show its holder, dates, add-ons and multiple RFC table.
' btnLicencia_Click drives the flow: copy first, then CargarLicencia, whose returned error text
' decides whether _licenciaValida is set or the copy is moved aside to LicenciaAnterior.lic.
' CargarLicencia fills the controls, calls ocultar_controles to hide empty sections and resize the
' form, and writes licence values to My.Settings. The path box is coloured by whether its path
' exists, rechecked on every paint.
Imports System.IO
Imports GeneraPDF.clsLicencia

Partial Public Class frmLicencia
    Inherits DevComponents.DotNetBar.OfficeForm
    Private colorInvalido As Color = Color.LightSalmon
    Private colorValido As Color = Color.LightGreen

    ''' <summary>
    ''' Set to True only in btnLicencia_Click after CargarLicencia returns an empty error; nothing
    ''' here sets it back to False.
    ''' </summary>
    Public _licenciaValida As Boolean = False

    Public Sub New()
        InitializeComponent()
        Me.lblTitulo.Text &= " de " & My.Settings.NombreProducto
        Me.Text = My.Settings.NombreProducto
    End Sub

    ''' <summary>
    ''' Only checks that the path exists, not that the licence content is valid.
    ''' </summary>
    Private Sub CodigoColores()
        'Cambiar los colores segun los datos
        If System.IO.File.Exists(txtLicencia.Text) Then
            txtLicencia.BackColor = colorValido
        Else
            txtLicencia.BackColor = colorInvalido
        End If
    End Sub

    Private Sub frmLicencia_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        btnLicencia.Pulse(0)
    End Sub

    ''' <summary>
    ''' Returns the loader's error text; an empty string means the licence loaded and its values
    ''' were applied.
    ''' </summary>
    Private Function CargarLicencia() As String
        Using miLicencia As New clsLicencia
            Dim decoded As String

            miLicencia.cargar_licencia(txtLicencia.Text, False)

            If miLicencia.mensajeDeError <> "" Then
                MessageBoxes.Show(miLicencia.mensajeDeError, "Error al cargar la licencia", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Dim licencia = miLicencia.claseLicencia
                Me.txtRFC.Text = licencia.rfc
                Me.txtNombre.Text = licencia.nombre
                Me.txtVersion.Text = licencia.version
                Me.txtDesde.Text = licencia.fecha_inicio
                Me.txtHasta.Text = licencia.fecha_fin
                ' The product is the text before the first "_" of the uuid, e.g. "DORRILIA_123" gives
                ' "DORRILIA". A uuid without "_" is used whole.
                txtProducto.Text = licencia.uuid.Split("_"c)(0)

                ' Both branches set visibility so loading another licence after a DORRILIA one
                ' shows the date fields again.
                If txtProducto.Text = "DORRILIA" Then 'El producto DORRILIA no tiene vigencia
                    txtDesde.Visible = False
                    txtHasta.Visible = False
                    LabelX4.Visible = False
                    LabelX6.Visible = False
                Else
                    txtDesde.Visible = True
                    txtHasta.Visible = True
                    LabelX4.Visible = True
                    LabelX6.Visible = True
                End If

                ' Cleared first so repeated loads do not pile up items.
                Me.libComplementos.Items.Clear()
                If licencia.Addons <> "" Then

                    Dim addons = licencia.Addons.Split("|"c)

                    For Each a As String In addons
                        ' For Addons "Modulos|Nomina||Pagos" the list gets Nomina and Pagos; empty
                        ' pieces and the "Modulos" marker are dropped.
                        If a <> "" And a <> "Modulos" Then
                            Me.libComplementos.Items.Add(a)
                        End If
                    Next

                End If

                ' Reset so a previous licence's table does not remain when the new one has none or
                ' an empty one.
                Me.dgvMultiRFC.DataSource = Nothing
                If Not licencia.Multiple_rfc Is Nothing Then
                    If licencia.Multiple_rfc.Rows.Count > 0 Then
                        Me.dgvMultiRFC.DataSource = licencia.Multiple_rfc
                    End If
                End If

                'ocultar controles vacios
                ocultar_controles()


                'Asignar default el primero
                My.Settings.usuarioCFDI = licencia.usuario
                My.Settings.contrasenaCFDI = licencia.contrasena
                ' Only the stored setting is upper-cased; txtRFC keeps the text as loaded.
                My.Settings.RFCEmisor = licencia.rfc.ToUpper
                My.Settings.nombreEmisor = licencia.nombre

                My.Settings.FechaInicio = licencia.fecha_inicio
                My.Settings.FechaVencimiento = licencia.fecha_fin

                decoded = ""

                licencia = Nothing
            End If

            CargarLicencia = miLicencia.mensajeDeError
        End Using

        ' Runs after the Using block; when the caller later deletes a rejected file, the next
        ' Paint turns the box to colorInvalido.
        CodigoColores()
    End Function

    ''' <summary>
    ''' Must run after txtProducto, libComplementos and dgvMultiRFC are filled, since each section
    ''' is shown or hidden from their current contents.
    ''' </summary>
    Private Sub ocultar_controles()
        'Producto
        If Not txtProducto.Text = "null" Then
            txtProducto.Visible = True
            lblProducto.Visible = True
        Else
            txtProducto.Visible = False
            lblProducto.Visible = False
        End If

        'Contar si hay complementos
        If Me.libComplementos.Items.Count > 0 Then
            Me.libComplementos.Visible = True
            Me.lblcomplementos.Visible = True
        Else
            Me.libComplementos.Visible = False
            Me.lblcomplementos.Visible = False
        End If

        'Contar si hay multi rfc/sucursales
        If dgvMultiRFC.Rows.Count > 0 Then
            dgvMultiRFC.Visible = True
            lblMultiRFC.Visible = True
        Else
            dgvMultiRFC.Visible = False
            lblMultiRFC.Visible = False
        End If

        'Ajustar altura 
        Dim altura As Integer = 280
        ' Base height 280, plus 60 for add-ons and 140 for the RFC table; with both shown the form
        ' becomes 480 high.
        If libComplementos.Visible = True Then altura += 60
        If dgvMultiRFC.Visible = True Then altura += 140

        Me.Size = New Size(Me.Size.Width, altura)
        Me.Refresh()
    End Sub

    Private Sub btnLicencia_Click(sender As Object, e As EventArgs) Handles btnLicencia.Click
        Dim abrir As New OpenFileDialog
        Dim destino As String 'Definir ubicacion final de archivo
        abrir.Filter = "Archivo de licencia|*.lic;"
        abrir.CheckFileExists = True
        abrir.FileName = "Licencia.lic"

        If abrir.ShowDialog() = DialogResult.OK Then
            Dim origen As String = abrir.FileName
            ' Always the same name in the application folder, so each new pick replaces the
            ' previous licence.
            destino = My.Application.Info.DirectoryPath & "\" & "Licencia.lic"

            Try
                'Copiar archivo y sobreescrbir si existe
                File.Copy(origen, destino, True)

                ' Provisional colour; CargarLicencia recolours the box when it finishes.
                txtLicencia.BackColor = colorValido
                txtLicencia.Text = destino

                'Verificar que la licencia sea válida
                Dim resp As String = CargarLicencia()
                If resp = "" Then
                    _licenciaValida = True
                Else
                    ' The rejected file is kept as LicenciaAnterior.lic, overwriting any earlier
                    ' backup, then removed so Licencia.lic is not left behind.
                    System.IO.File.Copy(destino, My.Application.Info.DirectoryPath & "\" & "LicenciaAnterior.lic", True)
                    System.IO.File.Delete(destino)
                End If

            Catch ex As Exception
                ' Covers failures from the copy, the load and the backup alike; _licenciaValida is
                ' left unchanged.
                txtLicencia.BackColor = colorInvalido
                MessageBoxes.Show("Ocurrió un error al copiar el archivo de licencia" & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If

        abrir.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Repeats the colour check on each repaint, so the box follows the file existing or not.
    ''' </summary>
    Private Sub LicenseControl_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint
        CodigoColores()
    End Sub

    Private Sub btnAccesar_Click(sender As Object, e As EventArgs) Handles btnAccesar.Click
        ' Closes the dialog with OK whatever the value of _licenciaValida.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
