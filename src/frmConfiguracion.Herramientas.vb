' Handles the tools, backup and restart-record parts of the configuration form, mostly by
' delegating to clsActualizacionBase and reporting its results through message boxes and toasts.
' The tools buttons start an update check whose feed depends on the product name setting, test
' connectivity, or repair the database. Backup and restore act on a chosen folder or file only
' when the radio button selects the default option or the path text box is marked LightGreen. A
' successful restore waits for its toast to show, then offers to restart the application.
Imports System.IO
Imports TimbradoRV
Imports GeneraPDF
Imports DevComponents.DotNetBar
Imports QuaviVel.MensajeSubTitulo
Imports System.Web
Imports System.Drawing
Imports System.ComponentModel
Imports DevComponents.DotNetBar.Metro
Imports System.Data.SqlClient
Imports System.Xml
Imports QuaviVel.convertidor
Imports QuaviVel.clsMySqlConn
Imports TicketTermico
Imports QuaviVel.clsFormularios

Partial Public Class frmConfiguracion
    Inherits DevComponents.DotNetBar.Metro.MetroForm

#Region "Herramientas"

    Private Sub btnActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizar.Click
        ' The product name setting picks the update feed, and any name not listed here falls
        ' through to the general feed in Case Else.
        Select Case My.Settings.NombreProducto
            Case "DORRILIA Escritorio"
                QuaviVel.AutoUpdater.Start("https://updates.example/enlaces/actualizacionesDORRILIAEscritorio.xml", True, True)
            Case "TF Facturas"
                QuaviVel.AutoUpdater.Start("https://updates.example/enlaces/actualizacionesTFFacturas.xml", True, True)
            Case "Ecco Facturas"
                QuaviVel.AutoUpdater.Start("https://updates.example/enlaces/actualizacionesEccoFacturas.xml", True, True)
            Case Else
                QuaviVel.AutoUpdater.Start("https://updates.example/enlaces/actualizacionesQuaviVel.xml", True, True)
        End Select
    End Sub

    Private Sub btnProbarConexion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProbarConexion.Click
        tengoInternet()
    End Sub

    Private Sub btnRepararBD_Click(sender As Object, e As EventArgs) Handles btnRepararBD.Click
        Try
            Using oActualiza As New clsActualizacionBase
                oActualiza.ActualizarBaseDeDatos("", True)
                ' The error message and the updated-versions text are checked separately, so one
                ' repair run can show both an error box and a results box.
                If oActualiza.MensajeDeError <> "" Then
                    MessageBoxes.Show(oActualiza.MensajeDeError, "Error al reparar la base de datos", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' An empty VersionesActualizadas with no exception is reported as the database
                ' needing no repair.
                If oActualiza.VersionesActualizadas <> "" Then
                    MessageBoxes.Show(oActualiza.VersionesActualizadas, "Resultados de reparación de BD", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBoxes.Show("La base de datos no necesita ser reparada.", "Resultados de reparación de BD", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using
        Catch ex As Exception
            MessageBoxes.Show(ex.Message, "Error al reparar la base de datos", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all three tool buttons and shows the hovered button's Tag text as help.
    ''' The empty Catch swallows the exception raised when the sender is not a ButtonX or its Tag is
    ''' Nothing, and the label then keeps its previous text.
    ''' </summary>
    Private Sub btnActualizar_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActualizar.MouseHover, btnProbarConexion.MouseHover, _
        btnRepararBD.MouseHover
        Try
            Dim btn As DevComponents.DotNetBar.ButtonX = sender
            lblHerramientas.Text = btn.Tag.ToString
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Respaldar"

    Private Sub btnRutaCrearRespaldo_Click(sender As System.Object, e As System.EventArgs) Handles btnRutaCrearRespaldo.Click
        Using oFol As New FolderBrowserDialog
            oFol.Description = "Especique una ruta para enviar el respaldo de su sistema."
            oFol.RootFolder = Environment.SpecialFolder.MyComputer
            oFol.ShowNewFolderButton = True
            If oFol.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtRutaNuevoRespaldo.Text = oFol.SelectedPath
            End If
        End Using
    End Sub

    Private Sub btnRutaCargarRespaldo_Click(sender As System.Object, e As System.EventArgs) Handles btnRutaCargarRespaldo.Click
        Using oArc As New OpenFileDialog
            oArc.Filter = "Archivos de respaldo de sistema (*.rsp)|*rsp"
            oArc.RestoreDirectory = True
            oArc.Multiselect = False
            ' The initial directory is set only when a respaldos folder exists under the startup
            ' path; otherwise the dialog uses its default location.
            If IO.Directory.Exists(Application.StartupPath & "\respaldos") Then
                oArc.InitialDirectory = Application.StartupPath & "\respaldos"
            End If
            If oArc.ShowDialog = Windows.Forms.DialogResult.OK Then
                txtRutaCargarRespaldo.Text = oArc.FileName
                ' After a file is chosen, the load button pulses to point the user to the next
                ' step.
                btnCargarRespaldo.Pulse(5)
            End If
        End Using
    End Sub

    Private Sub btnRespaldar_Click(sender As System.Object, e As System.EventArgs) Handles btnRespaldar.Click
        Dim bOk As Boolean = False
        Dim oActualiza = New clsActualizacionBase

        ' With the default-backup radio checked, an empty path goes to Respaldar; a custom folder
        ' is used only when its text box is LightGreen. If neither holds, bOk stays False and only
        ' the warning toast appears. The backup name comes from lblNombreRespaldo in both cases.
        If rdbNuevoRespaldo.Checked Then
            bOk = oActualiza.Respaldar("", lblNombreRespaldo.Text)
        ElseIf txtRutaNuevoRespaldo.BackColor = Color.LightGreen Then
            bOk = oActualiza.Respaldar(txtRutaNuevoRespaldo.Text, lblNombreRespaldo.Text)
        Else
            ToastNotification.Show(Me, "Sin directorio de respaldo" & vbNewLine & "Es necesario que especifique una carpeta o disco donde guardar su respaldo", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
        End If
        oActualiza.Dispose()
        oActualiza = Nothing

        If bOk Then
            ' The backup list is refreshed only after success, so a new backup appears in it right
            ' away.
            cargarRespaldosLBX()
            ToastNotification.Show(Me, "Respaldo exitoso" & vbNewLine & "Se ha respaldado su sistema correctamente" & vbNewLine & "Respaldo: " & lblNombreRespaldo.Text, My.Resources.Aceptar32, 5000, eToastGlowColor.Green, eToastPosition.BottomCenter)
        End If
    End Sub

    Private Sub btnCargarRespaldo_Click(sender As Object, e As EventArgs) Handles btnCargarRespaldo.Click
        Dim bOk As Boolean = False
        ' The object is created before the confirmation and disposed at the end of the method
        ' whether or not the user confirms.
        Dim oActualiza = New clsActualizacionBase

        If MessageBoxes.Show("¿Está seguro que desea restaurar su sistema a este respaldo seleccionado?" & vbNewLine & "Esto sobrescribirá  la información actual de su sistema por la nueva.", "Confirmación de restauración", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then

            If rdbCargarRespaldo.Checked Then
                ' If no list item is selected, bOk stays False and the "Error al restaurar" toast
                ' below is shown with whatever MensajeDeError holds.
                If lbxRespaldos.SelectedItem IsNot Nothing Then
                    bOk = oActualiza.Cargar_respaldo(lbxRespaldos.SelectedItem.ToString)
                End If
            ElseIf txtRutaCargarRespaldo.BackColor = Color.LightGreen Then
                bOk = oActualiza.Cargar_respaldo(txtRutaCargarRespaldo.Text)
            Else
                ' This branch also leaves bOk False, so the error toast follows this warning.
                ToastNotification.Show(Me, "Archivo de respaldo faltante" & vbNewLine & "Es necesario que especifique un archivo de respaldo válido.", My.Resources.advertencia32, 5000, eToastGlowColor.Orange, eToastPosition.BottomCenter)
            End If

            If bOk Then
                ToastNotification.Show(Me, "Restauración exitosa" & vbNewLine & "Se ha cargado el respaldo correctamente a su sistema", My.Resources.Aceptar32, 3000, eToastGlowColor.Green, eToastPosition.BottomCenter)

                ' Waits about 3000 ms while pumping messages with DoEvents, so the 3000 ms success
                ' toast stays visible before the restart prompt. The loop runs until more than
                ' 3000 ms have elapsed.
                Dim oportunidades As System.Diagnostics.Stopwatch = System.Diagnostics.Stopwatch.StartNew()
                Do While oportunidades.ElapsedMilliseconds <= 3000
                    Application.DoEvents()
                Loop

                ' Restarting is optional, and declining leaves the restored data loaded in a
                ' session that was opened before the restore.
                If MessageBoxes.Show("Para aplicar los cambios correctamente en su sistema recomendamos reiniciarlo." & vbNewLine & "¿Desea reiniciar ahora su sistema?", "Reinicie para terminar carga de respaldo", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    ' Application.Restart closes this instance and starts a new one.
                    Application.Restart()
                End If
            Else
                ToastNotification.Show(Me, "Error al restaurar" & vbNewLine & oActualiza.MensajeDeError, My.Resources.Cancelar32, 5000, eToastGlowColor.Red, eToastPosition.BottomCenter)
            End If
        End If
        oActualiza.Dispose()
    End Sub

#End Region

#Region "Record de reinicio"


    Private Sub btnRestart_Click(sender As Object, e As EventArgs) Handles btnRestart.Click
        ' Timer1.Tag works as a running flag. Only while it is True does this stop the timer, put
        ' the countdown back to 10 seconds and the click count back to 0, and clear the flag.
        If Timer1.Tag Then
            Timer1.Stop()
            lblSegundos.Text = "10"
            lblClicks.Text = "0"
            Timer1.Tag = False
        End If
    End Sub

#End Region


End Class
