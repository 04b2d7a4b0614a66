' A form control gathers a certificate file, a private-key file and an XML file, checks them and
' saves resulting XML text to disk. The file-picker buttons write chosen paths into text boxes.
' Picking the certificate or key then recolours the fields through VerificacionDeArchivos, and
' picking the certificate also reads it into the serial-number, content and validity boxes.
' esInformacionValida checks all inputs in a fixed order, and GuardarXML writes txtXMLResultante
' to a chosen file. The Commands property binds the cancel button to a shared command.
Imports Ionic.Zip
Imports DevComponents.DotNetBar
Imports System.IO
Imports System.Drawing
Imports DevComponents.DotNetBar.Controls

Namespace MetroBill
Public Class StampControl2
    ''' <summary>
    ''' These three background colours are shared by every check. colorInvalido marks a missing
    ''' file, a failed certificate read or mismatched passwords. colorValido marks an existing file
    ''' or a read certificate. colorEditable marks password boxes that are empty or that match.
    ''' </summary>
    Private colorInvalido As System.Drawing.Color = System.Drawing.Color.Bisque
    Private colorValido As System.Drawing.Color = System.Drawing.Color.MintCream
    Private colorEditable As System.Drawing.Color = System.Drawing.Color.LemonChiffon
    
    Private _Commands As MetroBillCommands
	Public Property Commands() As MetroBillCommands
		Get
			Return _Commands
		End Get
		Set
			' Assigning the same reference returns early, so OnCommandsChanged runs only on a real
			' change. Assigning Nothing after a value passes Nothing on, which unbinds the cancel
			' button.
			If Value Is Me._Commands Then Return
			Dim oldValue As MetroBillCommands = Me._Commands
			Me._Commands = Value
			OnCommandsChanged(oldValue, Value)
		End Set
	End Property
	
	''' <summary>
	''' This overridable hook receives both the old and the new value. It only rebinds cancelButton,
	''' to newValue.StampCommands.Cancel or to Nothing.
	''' </summary>
	Protected Overridable Sub OnCommandsChanged(oldValue As MetroBillCommands, newValue As MetroBillCommands)
        If newValue IsNot Nothing Then
            Me.cancelButton.Command = newValue.StampCommands.Cancel
        Else
            Me.cancelButton.Command = Nothing
        End If
    End Sub
     Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' This runs only when the confirmation box changes, or through VerificacionDeArchivos. Editing
    ''' txtContrasena alone does not recolour. For example, password "abc" with confirmation "ab"
    ''' turns both boxes colorInvalido. An empty confirmation resets both to colorEditable whatever
    ''' the password holds.
    ''' </summary>
    Private Sub VerificarContrasenas() Handles txtConfirmacion.TextChanged
        If txtConfirmacion.Text = "" Then
            txtContrasena.BackColor = colorEditable
            txtConfirmacion.BackColor = colorEditable
            Exit Sub
        End If
        If txtContrasena.Text <> txtConfirmacion.Text Then
            txtContrasena.BackColor = colorInvalido
            txtConfirmacion.BackColor = colorInvalido
        Else
            txtContrasena.BackColor = colorEditable
            txtConfirmacion.BackColor = colorEditable
        End If
    End Sub
    ''' <summary>
    ''' Colours depend only on whether each path exists at call time, so an empty path gets
    ''' colorInvalido. The method ends by rechecking the passwords so all boxes reflect the current
    ''' state together.
    ''' </summary>
    Private Sub VerificacionDeArchivos()
        If File.Exists(txtArchivoCertificado.Text) Then
            txtArchivoCertificado.BackColor = colorValido
        Else
            txtArchivoCertificado.BackColor = colorInvalido
        End If
        If File.Exists(txtLlavePrivada.Text) Then
            txtLlavePrivada.BackColor = colorValido
        Else
            txtLlavePrivada.BackColor = colorInvalido
        End If
        VerificarContrasenas()
    End Sub
    Private Sub LeerArchivoCertificado() Handles btnCertificado.Click
        Dim dlg As New OpenFileDialog
        dlg.Title = "Buscar archivo del certificado *.cer"
        dlg.DefaultExt = ".cer"
        dlg.Filter = "Archivo CER (*.cer)|*.cer"
        dlg.FilterIndex = 1
        dlg.FileName = ""
        ' A cancelled dialog leaves the previous path and colours untouched. On OK, the existence
        ' check colours the box first, and LeerCertificado may then override that colour with the
        ' result of the actual read.
        If dlg.ShowDialog = DialogResult.OK Then
            txtArchivoCertificado.Text = dlg.FileName
            VerificacionDeArchivos()
            LeerCertificado()
        End If
        dlg = Nothing
        GC.Collect()
    End Sub
    ''' <summary>
    ''' The method fills the certificate fields from the row returned by clsEvlaFen.LeerCertificado.
    ''' An empty VDesde counts as a failed read: it shows a message and clears txtCertificado, which
    ''' esInformacionValida later rejects. On failure, the serial number and validity boxes keep
    ''' whatever an earlier read put there.
    ''' </summary>
    Private Sub LeerCertificado()
        Dim strArchivoCertificado As String
        strArchivoCertificado = txtArchivoCertificado.Text
        If File.Exists(strArchivoCertificado) Then
            Dim claseComprobante As New clsEvlaFen
            Dim filaCertificado As DataRow = claseComprobante.LeerCertificado(strArchivoCertificado)
            If filaCertificado("VDesde").ToString.Trim = "" Then
                MessageBoxes.Show("no se puede leer certificado, intente nuevamente.", "Error", MessageBoxButtons.OK)
                txtArchivoCertificado.BackColor = colorInvalido
                txtCertificado.Text = ""
            Else
                txtArchivoCertificado.BackColor = colorValido
                txtNumeroDeSerieCertificado.Text = Trim(filaCertificado("Numero").ToString)
                txtCertificado.Text = Trim(filaCertificado("Certificado").ToString)
                txtValidoDesde.Text = Trim(filaCertificado("VDesde").ToString)
                txtValidoHasta.Text = Trim(filaCertificado("VHasta").ToString)
            End If
            filaCertificado = Nothing
            claseComprobante = Nothing
            GC.Collect()
        Else
            txtArchivoCertificado.BackColor = colorInvalido
            txtCertificado.Text = ""
        End If
    End Sub
    Private Sub LeerLlavePrivada() Handles btnLlavePrivada.Click
        Dim dlg As New OpenFileDialog
        dlg.Title = "Buscar archivo de la llave privada *.key"
        dlg.DefaultExt = ".key"
        dlg.Filter = "Archivo KEY (*.key)|*.key"
        dlg.FilterIndex = 1
        dlg.FileName = ""
        If dlg.ShowDialog = DialogResult.OK Then
            txtLlavePrivada.Text = dlg.FileName
            VerificacionDeArchivos()
        End If
        dlg = Nothing
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Only the path is stored here. It gets no existence check and no colouring, and
    ''' esInformacionValida only requires it to be non-empty.
    ''' </summary>
    Private Sub LeerArchivoXML() Handles btnXML.Click
        Dim dlg As New OpenFileDialog
        dlg.Title = "Buscar archivo XMl del comprobante *.cer"
        dlg.DefaultExt = ".xml"
        dlg.Filter = "Archivo XML (*.xml)|*.xml"
        dlg.FilterIndex = 1
        dlg.FileName = ""
        If dlg.ShowDialog = DialogResult.OK Then
            txtArchivoXML.Text = dlg.FileName
        End If
        dlg = Nothing
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Each check searches the raw text for the attribute name, an opening double quote (Chr(34))
    ''' and the value held by claseXML, so the value must start right after the quote. For example,
    ''' a sello value "ABC" matches text containing sello="ABC. The first failing check shows its
    ''' message and returns False. The RFC check only needs txtRFCEmisor's text to appear anywhere.
    ''' </summary>
    Private Function sonNodosValidos(ByVal strXML As String, ByVal claseXML As clsXML) As Boolean
        If strXML.IndexOf("sello=" & Chr(34) & claseXML.sello) = -1 Then
            MessageBoxes.Show("No se puede actualizar el sello digital", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        ElseIf strXML.IndexOf("certificado=" & Chr(34) & claseXML.certificado) = -1 Then
            MessageBoxes.Show("No se puede actualizar el certificado", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        ElseIf strXML.IndexOf("noCertificado=" & Chr(34) & claseXML.noCertificado) = -1 Then
            MessageBoxes.Show("No se puede actualizar el número de serie del certificado", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        ElseIf strXML.IndexOf(txtRFCEmisor.Text) = -1 Then
            MessageBoxes.Show("No se puede cambiar el RFC del emisor", "Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        Else
            Return True
        End If
    End Function
    Private Sub GuardarXML() Handles btnGuardarXML.Click
        ' When there is no result text, the method warns and never opens the save dialog.
        If txtXMLResultante.Text <> "" Then
            Dim dlg As New SaveFileDialog
            Dim claseXML As New clsXML
            If dlg.ShowDialog = DialogResult.OK Then
                claseXML.AgregarXML(txtXMLResultante.Text)
                ' The code treats a return value of "exito" as success. Any other returned string
                ' is appended to the error message as detail.
                Dim Resultado As String = claseXML.GuardarArchivoXML(dlg.FileName)
                If Resultado = "exito" Then
                    MessageBoxes.Show("Se guardó con éxito el archivo XML", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBoxes.Show("Hubo un error al guardar el archivo XML" & vbCrLf & Resultado, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
            dlg = Nothing
            claseXML = Nothing
            GC.Collect()
        Else
            MessageBoxes.Show("No eixste resultado que guardar", "Sin resultado", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    ''' <summary>
    ''' Checks run in this order: certificate path, its existence, read content, key path, its
    ''' existence, XML path, non-empty password, matching confirmation, then the validity window.
    ''' The first failure shows its message and returns False.
    ''' </summary>
    Private Function esInformacionValida() As Boolean
        Dim fecha As Date
        ' The end date is parsed here only when the validity text holds at least 10 characters, so
        ' the certificate checks below still run before a certificate has been read.
        If txtValidoHasta.Text.Length >= 10 Then
            fecha = CDate(txtValidoHasta.Text.Substring(0, 10))
        End If
        If txtArchivoCertificado.Text = "" Then
            MessageBoxes.Show("No ha seleccionado el archivo del certificado", "Sin certificado", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If Not File.Exists(txtArchivoCertificado.Text) Then
            MessageBoxes.Show("El archivo de certificado seleccionado no existe", "Archivo inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If txtCertificado.Text = "" Then
            MessageBoxes.Show("El certificado se encuentra vacío", "Certificado vacío", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If
        If txtLlavePrivada.Text = "" Then
            MessageBoxes.Show("No ha seleccionado el archivo de la llave privada", "Sin llave privada", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If Not File.Exists(txtLlavePrivada.Text) Then
            MessageBoxes.Show("El archivo de llave privada no existe", "Archivo inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If txtArchivoXML.Text = "" Then
            MessageBoxes.Show("No ha seleccionado el archivo XML", "Sin archivo XML", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If txtContrasena.Text = "" Then
            MessageBoxes.Show("La contrseña no puede estar vacía", "Sin contraseña", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If txtContrasena.Text <> txtConfirmacion.Text Then
            MessageBoxes.Show("La contraseña y su confirmación son inconsistentes", "Confirmación erronea", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        ' This is reached only when txtCertificado is non-empty, which LeerCertificado sets only
        ' together with the validity dates. Only the first 10 characters are parsed, with CDate
        ' under the current culture. They are compared with today's date, which has no time part,
        ' so both bounds are inclusive. A certificate whose VHasta is today still passes the next
        ' check.
        If Now.Date < CDate(txtValidoDesde.Text.Substring(0, 10)) Then
            MessageBoxes.Show("La vigencia del certificado no ha entrado en vigor", "Vigencia sin vigor", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        If Now.Date > CDate(txtValidoHasta.Text.Substring(0, 10)) Then
            MessageBoxes.Show("La vigencia del certificado ha expirado", "Vigencia expirada", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Running the file check on load gives empty path boxes colorInvalido and the password boxes
    ''' colorEditable from the start.
    ''' </summary>
    Private Sub StampControl2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VerificacionDeArchivos()
    End Sub
End Class
End Namespace
