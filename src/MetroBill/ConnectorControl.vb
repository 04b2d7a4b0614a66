' Lets the user load, test and save database connection settings through clsConector. Picking a
' kind in cbxTipo either fills the company list (index 0) and loads the chosen company's settings,
' or loads settings from a file (index 1). cbxTipoConexion and the integrated-security box then
' decide which text fields are visible and editable. Guardar tests the entered values first and
' writes them only if that test reports no error. Each operation creates its own clsConector,
' treats an empty mensajeDeError as success, and disposes it.
Imports ConectorDB
Imports ConectorDB.clsConectorBD


Namespace MetroBill
Public Class ConnectorControl


    Public Property Commands As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' Compares references, so assigning the same instance again does not re-run
            ' OnCommandsChanged.
            If Not value Is _Commands Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Passing Nothing detaches both buttons, so they do not keep commands from a previous
    ''' MetroBillCommands.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If (Not newValue Is Nothing) Then
            saveButton.Command = newValue.ConnectorCommands.Save
            cancelButton.Command = newValue.ConnectorCommands.Cancel
        Else
            saveButton.Command = Nothing
            cancelButton.Command = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Set to True only while colocar_empresas fills cbxEmpresa, so the selection events raised by
    ''' that fill do not trigger LlenaDatos.
    ''' </summary>
    Private estaLlenando As Boolean = False
    Private _Commands As MetroBillCommands

    Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Returns False when no kind is selected, the connection test fails, or the save fails.
    ''' muestra_mensaje suppresses only the success message; error messages are always shown.
    ''' </summary>
    Public Function Guardar(ByVal muestra_mensaje As Boolean) As Boolean
        If esInformacionCompleta() Then

            Dim conn As New clsConector
            Try

            conn.probar_conexion(cbxTipoConexion.SelectedIndex + 1, txtServidor.Text, txtBaseDeDatos.Text, txtUsuario.Text, txtContrasena.Text, txtRutaBD.Text, Me.chbSeguridadIntegrada.Checked)


            If conn.mensajeDeError = "" Then
                ' Kind 0 saves per company, keyed by cbxEmpresa.SelectedValue. Any other kind uses
                ' grabar_cadena, which receives neither the company nor the integrated-security
                ' flag.
                If Me.cbxTipo.SelectedIndex = 0 Then
                    conn.guardar_datos(cbxEmpresa.SelectedValue.ToString, cbxTipoConexion.SelectedIndex + 1, txtUsuario.Text, txtContrasena.Text, txtServidor.Text, txtBaseDeDatos.Text, txtRutaBD.Text, Me.chbSeguridadIntegrada.Checked)
                Else
                    conn.grabar_cadena(cbxTipoConexion.SelectedIndex + 1, txtUsuario.Text, txtContrasena.Text, txtServidor.Text, txtBaseDeDatos.Text, txtRutaBD.Text)
                End If

                ' The same conn is reused, so this check reads the error left by the save step
                ' rather than by the test.
                If conn.mensajeDeError = "" Then
                    If muestra_mensaje Then
                        MessageBoxes.Show("Se guardó con éxito los datos de conexión", "Exito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    Guardar = True
                Else
                    MessageBoxes.Show("Hubo un error al intentar guardar la conexión" & vbNewLine & conn.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Guardar = False
                End If
            Else
                MessageBoxes.Show("Hubo un error al probar la conexión" & vbNewLine & conn.mensajeDeError, "Error de conexion", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Guardar = False
            End If
            Finally
            ' Runs even when clsConector throws; with no Catch, the exception still reaches the
            ' caller of Guardar.
            conn.Dispose()
            GC.Collect()
            End Try
        Else
            Guardar = False
        End If
    End Function

    Private Sub btnProbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProbar.Click
        Dim msResultado As String = ProbarConexion()
        If msResultado = "" Then
            MessageBoxes.Show("Conexión exitosa", "Exito", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBoxes.Show(msResultado, "Error de conexión", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        msResultado = Nothing
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Reads from the file when cbxTipo is 1, otherwise from the selected company, which needs
    ''' cbxEmpresa.SelectedValue to be set.
    ''' </summary>
    Private Sub LlenaDatos()
        Dim Conn As New clsConector
        If cbxTipo.SelectedIndex = 1 Then
            Conn.obtener_datos_archivo()
        Else
            Conn.obtener_datos(cbxEmpresa.SelectedValue.ToString)
        End If

        If Conn.mensajeDeError = "" Then
            Try
                With Conn
                    Me.txtServidor.Text = .servidor
                    Me.txtBaseDeDatos.Text = .baseDeDatos
                    Me.txtUsuario.Text = .usuario
                    Me.txtContrasena.Text = .contrasena
                    Me.txtRutaBD.Text = .rutaBaseDeDatos
                    ' This is assigned after the text fields, and it raises
                    ' cbxTipoConexion_SelectedIndexChanged. For a stored type 3 (index 2), that
                    ' handler clears the server, database, user and password that were just
                    ' loaded.
                    Me.cbxTipoConexion.SelectedIndex = .tipoConexion - 1
                End With
            Catch ex As Exception
                ' Also catches the out-of-range error raised when tipoConexion - 1 is not a valid
                ' item index.
                MessageBoxes.Show("Hubo un error al cargar los datos" & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBoxes.Show("Hubo un error al obtener los datos" & vbNewLine & Conn.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Conn.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Checks only that a connection kind is chosen; the server, database and path fields are not
    ''' validated here.
    ''' </summary>
    Private Function esInformacionCompleta() As Boolean
        Dim res As Boolean = True
        If Me.cbxTipo.SelectedIndex = -1 Then
            MessageBoxes.Show("Seleccione un tipo de conexión", "Sin tipo", MessageBoxButtons.OK, MessageBoxIcon.Information)
            res = False
        End If
        Return res
    End Function
    ''' <summary>
    ''' Returns the connector's error text unchanged, so an empty string means the test succeeded.
    ''' </summary>
    Private Function ProbarConexion() As String
        Dim conn As New clsConector
        conn.probar_conexion(cbxTipoConexion.SelectedIndex + 1, txtServidor.Text, txtBaseDeDatos.Text, txtUsuario.Text, txtContrasena.Text, txtRutaBD.Text, Me.chbSeguridadIntegrada.Checked)
        ProbarConexion = conn.mensajeDeError
        conn.Dispose()
        GC.Collect()
    End Function

    Private Sub cbxEmpresa_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxEmpresa.SelectedIndexChanged
        ' estaLlenando blocks reloads raised while colocar_empresas fills the list, and a reload
        ' needs a selected company.
        If cbxEmpresa.SelectedIndex > -1 And Not estaLlenando Then
            LlenaDatos()
            ' Enabled only after a company selection has loaded its data.
            btnConfigurar.Enabled = True
        End If
    End Sub

    Private Sub btnDBAcces_Click(sender As System.Object, e As System.EventArgs) Handles btnDBAcces.Click
        Dim ofd As New OpenFileDialog
        ofd.CheckFileExists = True
        ofd.Multiselect = False
        ofd.Filter = "Archivo de access, Excel|*.mdb;*.xls;*.xlsx;"
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtRutaBD.Text = ofd.FileName
            ' Called only when the user confirms a file; a cancelled dialog leaves txtRutaBD
            ' unchanged.
            Me.leer_hojas(ofd.FileName)
        End If
        ofd.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Opens the chosen file through OLE DB and gathers the names of its schema entries of type
    ''' TABLE into the local Tablas collection. Any failure, such as an unreadable file, is shown in
    ''' a message box instead of being thrown.
    ''' </summary>
    Private Sub leer_hojas(ruta_de_archivo As String)
        Try
            Dim Consulta As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ruta_de_archivo & ";Extended Properties='Excel 8.0;'"
            Dim Tablas As New Collection
            Dim conn As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(Consulta)
            Using conn
                Dim TableDataTable As System.Data.DataTable
                conn.Open()

                TableDataTable = conn.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Tables,
                        New Object() {Nothing, Nothing, Nothing, "TABLE"})
                For Each row As System.Data.DataRow In TableDataTable.Rows

                    Tablas.Add(row("Table_Name").ToString)
                Next
            End Using


        Catch ex As Exception
            MessageBoxes.Show(ex.Message)
        End Try
    End Sub

    Private Sub cbxTipo_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbxTipo.SelectedIndexChanged
        If cbxTipo.SelectedIndex > -1 Then
            ' Enabled as soon as any kind is chosen; the company branch may disable them again
            ' below.
            saveButton.Enabled = True
            btnProbar.Enabled = True
            If cbxTipo.SelectedIndex = 0 Then
                Dim Ce As New clsEmpresas
                ' Raised around the fill so cbxEmpresa_SelectedIndexChanged skips its reload;
                ' LlenaDatos is then called once below.
                estaLlenando = True
                Ce.colocar_empresas(Me.cbxEmpresa)
                estaLlenando = False
                ' With no companies there is nothing to load or save, so saving and testing stay
                ' disabled.
                If cbxEmpresa.Items.Count > 0 Then
                    LlenaDatos()
                Else
                    saveButton.Enabled = False
                    btnProbar.Enabled = False
                End If
                cbxEmpresa.Visible = True
                Ce.Dispose()
                GC.Collect()
            Else
                cbxEmpresa.Visible = False
                LlenaDatos()
            End If
        End If
    End Sub

    Private Sub cbxTipoConexion_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cbxTipoConexion.SelectedIndexChanged
        If cbxTipoConexion.SelectedIndex > -1 Then
            If imlLogos.Images.Count > 0 Then
                ' The image is chosen by the same index as the connection type, so the order of
                ' imlLogos must match the order of the cbxTipoConexion items.
                pbxLogo.Image = imlLogos.Images(cbxTipoConexion.SelectedIndex)
            End If
        End If
        ' Indexes 0 and 1 are server-based and unlock the server fields. Index 2 uses a file path,
        ' so it shows the path controls and clears and locks the server and database fields. Index
        ' -1 matches no case and changes nothing.
        Select Case cbxTipoConexion.SelectedIndex
            Case 0, 1
                lblRutaBD.Visible = False
                txtRutaBD.Visible = False
                btnDBAcces.Visible = False

                txtServidor.ReadOnly = False
                txtBaseDeDatos.ReadOnly = False
            Case 2
                lblRutaBD.Visible = True
                txtRutaBD.Visible = True
                btnDBAcces.Visible = True
                Me.txtServidor.Text = ""
                txtServidor.ReadOnly = True
                Me.txtBaseDeDatos.Text = ""
                txtBaseDeDatos.ReadOnly = True
                txtUsuario.Text = ""
                txtContrasena.Text = ""
        End Select
    End Sub

    Private Sub chbSeguridadIntegrada_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chbSeguridadIntegrada.CheckedChanged
        ' Checking clears and locks the credentials. Unchecking only unlocks them and does not
        ' restore the cleared text.
        If chbSeguridadIntegrada.Checked = True Then
            Me.txtUsuario.Text = ""
            txtUsuario.ReadOnly = True
            Me.txtContrasena.Text = ""
            txtContrasena.ReadOnly = True
        Else
            txtUsuario.ReadOnly = False
            txtContrasena.ReadOnly = False
        End If
    End Sub
End Class
End Namespace
