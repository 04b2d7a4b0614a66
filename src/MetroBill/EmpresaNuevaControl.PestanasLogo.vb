' Moves focus to a suitable control when each tab is clicked, and lets the company logo and branch
' logo check boxes switch their path box, browse button and preview on or off. The two logo
' handlers work the same way: checking shows a preview only for an existing file, and unchecking
' clears it.
#Region "Imports"
Imports System.Web.Services
Imports System.Math
Imports System.IO
Imports System.Net.Mail
#End Region

Namespace MetroBill
Partial Public Class EmpresaNuevaControl
    Inherits System.Windows.Forms.UserControl

    Private Sub tabSucursales_Click(sender As Object, e As EventArgs) Handles tabSucursales.Click

        ' Select(0, 0) puts the caret at the start with nothing selected before the box gets
        ' focus.
        cbxSucursales.Select(0, 0)
        cbxSucursales.Focus()
        ' A tab click is no real selection change, so the handler is called directly to run again
        ' for the current item.
        cbxSucursales_SelectedIndexChanged(cbxSucursales, EventArgs.Empty)
    End Sub

    Private Sub tabDatosCFDI_Click(sender As Object, e As EventArgs) Handles tabDatosCFDI.Click

        txtArchivoCertificado.Select(0, 0)
        txtArchivoCertificado.Focus()
    End Sub

    Private Sub tabPagare_Click(sender As Object, e As EventArgs) Handles tabPagare.Click

        If txtPagare.Enabled Then
            txtPagare.Select(0, 0)
            txtPagare.Focus()
        Else
            ' A disabled text box cannot take focus, so the label gets it instead.
            LabelX46.Focus()
        End If
    End Sub

    Private Sub tabSeries_Click(sender As Object, e As EventArgs) Handles tabSeries.Click

        lblSeries.Focus()
    End Sub

    Private Sub chbLogoSuc_CheckedChanged(sender As Object, e As EventArgs) Handles chbLogoSuc.CheckedChanged

        If chbLogoSuc.Checked Then
            txtRutaLogoSuc.Enabled = True
            btnLogoSuc.Enabled = True
            ' Only a path that exists is loaded; a missing or mistyped path clears the preview
            ' instead.
            If File.Exists(txtRutaLogoSuc.Text) Then pibLogoSuc.ImageLocation = txtRutaLogoSuc.Text Else pibLogoSuc.Image = Nothing
        Else
            txtRutaLogoSuc.BackColor = txtCalle.BackColor
            txtRutaLogoSuc.Enabled = False
            btnLogoSuc.Enabled = False
            ' The path text is kept, so checking the box again reloads the preview if that file
            ' still exists.
            pibLogoSuc.Image = Nothing
        End If
    End Sub
    Private Sub chbLogo_CheckedChanged(sender As Object, e As EventArgs) Handles chbLogo.CheckedChanged

        If chbLogo.Checked Then
            txtArchivoLogo.Enabled = True
            btnLogo.Enabled = True
            If File.Exists(txtArchivoLogo.Text) Then pibLogo.ImageLocation = txtArchivoLogo.Text Else pibLogo.Image = Nothing
        Else
            txtArchivoLogo.BackColor = txtCalle.BackColor
            txtArchivoLogo.Enabled = False
            btnLogo.Enabled = False
            pibLogo.Image = Nothing
        End If
    End Sub
End Class
End Namespace
