''' <summary>
''' Dialog that collects the donee authorization number, date and legend. On accept it builds a
''' pipe-joined key from them, and it keeps the raw field values in a text file between openings.
''' </summary>
Public Class frmCFDIDonatarias
    ''' <summary>
    ''' Filled only when the user accepts with valid fields, and set to an empty string when the
    ''' user removes the donee data.
    ''' </summary>
    Private _claveDonatarias As String
    ''' <summary>
    ''' Clave de Donatarias para insertar en el CFDI y calcular sello.
    ''' </summary>
    Public ReadOnly Property claveDonatarias() As String
        Get
            Return _claveDonatarias
        End Get
    End Property
    ''' <summary>
    ''' The key is built and the fields saved only after validation passes; returning OK lets the
    ''' caller read claveDonatarias afterwards.
    ''' </summary>
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If CamposValidos() Then
            GeneraClave()
            recordar_campos_guardar()
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    Private Sub btnCancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelButton.Click
        ' Yes clears the fields and deletes the saved file, No keeps both, and Cancel leaves the
        ' dialog open; Yes and No both end with an empty key.
        Dim resul As DialogResult = MessageBoxes.Show("Se procederá a quitar los datos de donatarias." & vbNewLine & "¿Desea también borrar los datos ingresados?", "Datos para donatarias quitados", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
        If resul <> Windows.Forms.DialogResult.Cancel Then
            If resul = Windows.Forms.DialogResult.Yes Then
                Me.txtNoAutorizacion.Text = ""
                Me.dtpFechaAutorizacion.Text = ""
                Me.rtbLeyenda.Text = ""
                _claveDonatarias = ""
                If IO.File.Exists("configuracion\donatarias.txt") Then
                    IO.File.Delete("configuracion\donatarias.txt")
                End If
            End If
            _claveDonatarias = "" 'se deja de ingresar complemento de donatarias

            Me.Close()
        Else
            ' Setting the result back to None keeps the dialog from closing with a result.
            Me.DialogResult = Windows.Forms.DialogResult.None
        End If
    End Sub
    Private Sub frmCFDIDonatarias_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        recordar_campos_cargar()
    End Sub
    Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Only the number and the legend are trimmed. For example, number "123", date 5 March 2020 and
    ''' legend "Texto " give "1.1|123|2020-03-05|Texto".
    ''' </summary>
    Private Sub GeneraClave()
        _claveDonatarias = "1.1|" & Me.txtNoAutorizacion.Text.Trim & "|" & Me.dtpFechaAutorizacion.Value.ToString("yyyy-MM-dd") & "|" & Me.rtbLeyenda.Text.Trim
    End Sub
    ''' <summary>
    ''' Overwrites the file with one line of the untrimmed field texts joined by "|", in the order
    ''' the load routine reads them back. The date is stored as the picker's display text, not in
    ''' the yyyy-MM-dd form.
    ''' </summary>
    Private Sub recordar_campos_guardar()
        Using sw As New IO.StreamWriter("configuracion\donatarias.txt")
            sw.WriteLine(Me.txtNoAutorizacion.Text & "|" & Me.dtpFechaAutorizacion.Text & "|" & Me.rtbLeyenda.Text)
            sw.Flush()
            sw.Dispose()
            sw.Close()
        End Using
    End Sub
    ''' <summary>
    ''' If the file is absent, the fields keep their designer values. Line breaks are removed before
    ''' splitting, so a multi-line legend comes back as a single line. A read or indexing error is
    ''' shown in a message instead of stopping the form load.
    ''' </summary>
    Private Sub recordar_campos_cargar()
        Dim sr As IO.StreamReader
        Dim array() As String
        Try
            If IO.File.Exists("configuracion\donatarias.txt") Then
                sr = New IO.StreamReader("configuracion\donatarias.txt")
                Using sr
                    array = sr.ReadToEnd.Replace(vbNewLine, "").Split(CType("|", Char()))
                    Me.txtNoAutorizacion.Text = array(0)
                    Me.dtpFechaAutorizacion.Text = array(1)
                    Me.rtbLeyenda.Text = array(2)
                End Using
            End If
        Catch ex As Exception
            MessageBoxes.Show("Error al cargar la configuración inicial" & ControlChars.NewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub  'para recordar campos
    ''' <summary>
    ''' Stops at the first empty field in the order number, date, legend, and focuses that field.
    ''' The message names the field by its control name minus its first three characters, so
    ''' txtNoAutorizacion becomes NoAutorizacion. Text made only of spaces passes.
    ''' </summary>
    Private Function CamposValidos() As Boolean
        If Me.txtNoAutorizacion.Text = "" Then
            MessageBoxes.Show("El campo " & Me.txtNoAutorizacion.Name.Remove(0, 3).ToString & " es requerido y no puede estar vacío.", "Faltas datos", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Me.txtNoAutorizacion.Focus()
            Return False
        ElseIf Me.dtpFechaAutorizacion.Text = "" Then
            MessageBoxes.Show("El campo " & Me.dtpFechaAutorizacion.Name.Remove(0, 3).ToString & " es requerido y no puede estar vacío.", "Faltas datos", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Me.dtpFechaAutorizacion.Focus()
            Return False
        ElseIf Me.rtbLeyenda.Text = "" Then
            MessageBoxes.Show("El campo " & Me.rtbLeyenda.Name.Remove(0, 3).ToString & " es requerido y no puede estar vacío.", "Faltas datos", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Me.rtbLeyenda.Focus()
            Return False
        Else
            Return True
        End If
    End Function
End Class
