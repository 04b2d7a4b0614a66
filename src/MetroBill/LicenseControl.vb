' A user control that shows the contents of a license file and lets the user install a new one. On
' load it puts the path of Licencia.lic from the application folder into the path box if that file
' exists. Each change to that path text reloads the license through clsLicencia, fills the detail
' fields, hides empty sections, resizes the control and writes the issuer data into My.Settings.
' The browse button copies a chosen .lic file onto that same path and offers a restart. The path
' box turns green or salmon depending on whether its text names an existing file, and this is
' rechecked on every paint.
Imports MetroBill
Imports System.Drawing
Imports System.IO
Imports System.Resources
Namespace MetroBill
Public Class LicenseControl
    Private _Commands As MetroBillCommands
    Public Property Commands() As MetroBillCommands
        Get
            Return Me._Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            ' Notification only happens when a different object is assigned, so assigning the same
            ' instance again does not rebind the button.
            If value IsNot Me._Commands Then
                Dim oldValue As MetroBillCommands = Me._Commands
                Me._Commands = value
                Me.OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Binds the back button to the Cancel command of the new commands. When the value is Nothing
    ''' it clears the binding, so the button stops running the previous object's command.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If newValue IsNot Nothing Then
            Me.getBackButton.Command = newValue.LicenseCommands.Cancel
        Else
            Me.getBackButton.Command = Nothing
        End If
    End Sub


    Private colorInvalido As Color = Color.LightSalmon
    Private colorValido As Color = Color.LightGreen

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs after every load attempt and on every paint, so the color keeps tracking whether the
    ''' file exists even if it is later deleted.
    ''' </summary>
    Private Sub CodigoColores() 'Aplicar los colores a los controles si los archivos existen o no
        If File.Exists(Me.txtLicencia.Text) Then
            Me.txtLicencia.BackColor = Me.colorValido
        Else
            Me.txtLicencia.BackColor = Me.colorInvalido
        End If
    End Sub

    Private Sub LicenseControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Assigning Text raises TextChanged, which loads the license.
        If File.Exists(My.Application.Info.DirectoryPath & "\Licencia.lic") Then
            Me.txtLicencia.Text = My.Application.Info.DirectoryPath & "\Licencia.lic"
        End If
        btnLicencia.Pulse(0)
    End Sub


    ''' <summary>
    ''' Returns cls.mensajeDeError. Given the check below, that value is empty when loading
    ''' succeeded.
    ''' </summary>
    Private Function CargarLicencia() As String
        Using cls As New clsLicencia
            Dim array() As String
            cls.cargar_licencia(Me.txtLicencia.Text, False)
            If cls.mensajeDeError <> "" Then
                MessageBoxes.Show(cls.mensajeDeError, "Error al cargar la licencia", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                With cls.claseLicencia
                    Me.txtRFC.Text = .rfc
                    Me.txtNombre.Text = .nombre
                    Me.txtVersion.Text = .version
                    Me.txtDesde.Text = .fecha_inicio
                    Me.txtHasta.Text = .fecha_fin
                    ' The product is the part of uuid before the first underscore. For example,
                    ' "ABC_123" gives "ABC", and a uuid with no underscore gives the whole string.
                    Me.txtProducto.Text = (.uuid.Split("_"c)(0))

                    If Me.txtProducto.Text = "DORRILIA" Then
                        Me.txtDesde.Visible = False
                        Me.txtHasta.Visible = False
                        Me.LabelX4.Visible = False
                        Me.LabelX6.Visible = False
                    Else
                        Me.txtDesde.Visible = True
                        Me.txtHasta.Visible = True
                        Me.LabelX4.Visible = True
                        Me.LabelX6.Visible = True
                    End If

                    ' The list is cleared first so that add-ons from a previously loaded license
                    ' do not linger.
                    Me.libComplementos.Items.Clear()
                    If .Addons <> "" Then
                        ' Add-ons are pipe-separated, and empty entries and the literal "Modulos"
                        ' are skipped. For example, "Modulos|A||B" lists A and B.
                        array = .Addons.Split("|"c)
                        For Each complemento As String In array
                            If complemento <> "" And complemento <> "Modulos" Then
                                Me.libComplementos.Items.Add(complemento)
                            End If
                        Next
                    End If
                    ' Resetting the data source empties the grid when the new license has no
                    ' multiple-RFC rows.
                    Me.dgvMultiRFC.DataSource = Nothing
                    If .Multiple_rfc IsNot Nothing Then
                        If .Multiple_rfc.Rows.Count > 0 Then
                            Me.dgvMultiRFC.DataSource = .Multiple_rfc
                        End If
                    End If

                    ' This must come after the list and grid are filled, because it decides
                    ' visibility from their counts.
                    ocultar_controles()


                    My.Settings.usuarioCFDI = .usuario
                    My.Settings.contrasenaCFDI = .contrasena
                    ' The RFC is stored in upper case, while the text box keeps it as read.
                    My.Settings.RFCEmisor = .rfc.ToUpper
                    My.Settings.nombreEmisor = .nombre
                    My.Settings.FechaInicio = .fecha_inicio
                    My.Settings.FechaVencimiento = .fecha_fin

                    CargarLicencia = ""
                End With
            End If
            CargarLicencia = cls.mensajeDeError
        End Using
        CodigoColores()

    End Function

    Private Sub ocultar_controles()

        If Me.txtProducto.Text <> "null" Then
            Me.txtProducto.Visible = True
            Me.lblProducto.Visible = True
        Else
            Me.txtProducto.Visible = False
            Me.lblProducto.Visible = False
        End If

        If Me.libComplementos.Items.Count > 0 Then
            Me.libComplementos.Visible = True
            Me.lblcomplementos.Visible = True
        Else
            Me.libComplementos.Visible = False
            Me.lblcomplementos.Visible = False
        End If

        If Me.dgvMultiRFC.Rows.Count > 0 Then
            Me.dgvMultiRFC.Visible = True
            Me.lblMultiRFC.Visible = True
        Else
            Me.dgvMultiRFC.Visible = False
            Me.lblMultiRFC.Visible = False
        End If

        ' The height starts at 260, adds 40 for the add-on list and 140 for the grid. For example,
        ' with both visible it is 440, and with neither it stays 260.
        Dim nAlto As Integer = 260
        If Me.libComplementos.Visible = True Then
            nAlto += 40
        End If

        If Me.dgvMultiRFC.Visible = True Then
            nAlto += 140
        End If
        Me.Size = New Size(Me.Size.Width, nAlto)
        Me.Refresh()
    End Sub

    Private Sub btnLicencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLicencia.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "Archivo de licencia|*.lic;"
        ofd.CheckFileExists = True
        ofd.FileName = "Licencia.lic"
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim destino As String

            Dim archivo As String = ofd.FileName 'Obtener el nombre del archivo seleccionado
            destino = My.Application.Info.DirectoryPath & "\Licencia.lic"
            Try
                ' Overwrite is enabled, so an existing Licencia.lic is replaced.
                File.Copy(archivo, destino, True)
                Me.txtLicencia.BackColor = Me.colorValido
                Me.txtLicencia.Text = destino
                ' The explicit call reloads even when the path text was already the destination,
                ' because in that case TextChanged does not fire.
                CargarLicencia()
                If MessageBoxes.Show("Para que los cambios de la licencia se efectuen debe reiniciar la aplicación." & vbNewLine & "¿Desea reiniciar la aplicación ahora?", "Confirme acción", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    Windows.Forms.Application.Restart()
                End If
            Catch ex As Exception
                ' Any failure in copying or loading marks the path box invalid and reports the
                ' exception message.
                Me.txtLicencia.BackColor = Me.colorInvalido
                MessageBoxes.Show("Ocurrió un error al copiar el archivo de licencia" & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
        ofd.Dispose()
        GC.Collect()
    End Sub

    Private Sub LicenseControl_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint
        CodigoColores()
    End Sub

    Private Sub txtLicencia_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLicencia.TextChanged
        ' Each edit to the path box, including typing, triggers a load attempt and shows a message
        ' box whenever the loader reports an error.
        CargarLicencia()
    End Sub
End Class
End Namespace
