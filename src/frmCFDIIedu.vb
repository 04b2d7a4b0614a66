Imports DevComponents.DotNetBar

Public Class frmCFDIIedu
    ''' <summary>
    ''' The string is read in the order GeneraClave writes it. Index 0 holds the version and is
    ''' skipped, and index 6 is the grade with index 7 the group. A string with fewer than 11
    ''' pipe-separated parts throws here.
    ''' </summary>
    Public Sub New(ByVal datosIEDU As String)
        ' InicializarComponente
        InitializeComponent()
        'asigna valores a los componentes
        Dim spl() As String = datosIEDU.Split("|"c)
        Me.txtNombreAlumno.Text = spl(1)
        Me.txtCurp.Text = spl(2)
        Me.cbxNivelEducativo.Text = spl(3)
        Me.txtAutRvoe.Text = spl(4)
        Me.txtRFC.Text = spl(5)
        Me.txtGrupo.Text = spl(7)
        Me.txtGrado.Text = spl(6)
        Me.txtSeccion.Text = spl(8)
        Me.cbxMes.Text = spl(9)
        Me.txtAno.Text = spl(10)
    End Sub

    Public Sub New()
        ' InicializarComponente
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Clave generada para asignar al complemento IEDU
    ''' </summary>
    Private _claveIEDU As String
    ''' <summary>
    ''' Stays Nothing unless Aceptar passed validation.
    ''' </summary>
    Public ReadOnly Property claveIEDU() As String
        Get
            Return _claveIEDU
        End Get
    End Property

    ''' <summary>
    ''' Definiciones de campos para alumno recordados
    ''' </summary>
    Private registros() As String
    ''' <summary>
    ''' Accion al presionar el boton de aceptar
    ''' </summary>
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        If Me.CamposValidos Then
            Me.GeneraClave()
            recordar_campos_guardar()
            ' Set last so the dialog closes only after the key is built and the file is saved. An
            ' exception while saving leaves it open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Realiza la generacion de la clave
    ''' </summary>
    Private Sub GeneraClave()
        ' Example: "1.0|name|curp|Primaria|rvoe||3|A|1|Enero|2024". A pipe typed into any field
        ' shifts every later position for the reader in New(datosIEDU).
        _claveIEDU = "1.0|" & txtNombreAlumno.Text & "|" & txtCurp.Text & "|" & _
                        cbxNivelEducativo.SelectedItem.ToString & "|" & txtAutRvoe.Text & "|" & txtRFC.Text & _
                        "|" & txtGrado.Text & "|" & txtGrupo.Text & "|" & txtSeccion.Text & "|" & _
                        cbxMes.SelectedItem.ToString & "|" & txtAno.Text
    End Sub
    Private Sub recordar_campos_guardar()
        ' Opening with a path overwrites the file. Every remembered student is rewritten from the
        ' registros read at Load, so records kept only in the file after that point are lost.
        Using sw As New IO.StreamWriter("configuracion\alumnos.txt")
            Dim repetido As Boolean = False

            ' registros stays Nothing when the file was missing at Load or loading failed. In that
            ' case only the current student is written.
            If registros IsNot Nothing Then
                'lee todos los datos del archivo de recordar campos
                For Each reg As String In registros
                    'revisa si ya exite al menos el curp para reemplazarlo
                    If Not reg.Contains(Me.txtCurp.Text) Then
                        'si el registro no concuerda se pone tal cual para despues grabarlo una vez mas
                        If reg.Trim <> "" Then sw.WriteLine(reg & ";")
                    Else
                        'el curp concuerda con alguno y entonces se bandea repetido quiere decir que ya existe
                        repetido = True
                        'escribimos el nuevo registro en archivo
                        sw.WriteLine(txtNombreAlumno.Text & "|" & _
                                    Me.txtCurp.Text & "|" & Me.cbxNivelEducativo.SelectedItem.ToString & _
                                    "|" & Me.txtAutRvoe.Text & "|" & Me.txtRFC.Text & "|" & Me.txtGrado.Text & _
                                    "|" & Me.txtGrupo.Text & "|" & Me.txtSeccion.Text & _
                                    "|" & Me.cbxMes.SelectedItem.ToString & "|" & Me.txtAno.Text & ";")
                    End If
                Next
            End If
            'si no lo encontro en el archivo mandamos a guardar uno nuevo
            If Not repetido Then
                ' File records have no version prefix, so the name is field 0 here, while it is
                ' field 1 in claveIEDU.
                sw.WriteLine(txtNombreAlumno.Text & "|" & _
                            Me.txtCurp.Text & "|" & Me.cbxNivelEducativo.SelectedItem.ToString & _
                            "|" & Me.txtAutRvoe.Text & "|" & Me.txtRFC.Text & "|" & Me.txtGrado.Text & _
                            "|" & Me.txtGrupo.Text & "|" & Me.txtSeccion.Text & _
                            "|" & Me.cbxMes.SelectedItem.ToString & "|" & Me.txtAno.Text & ";")
            End If
            'cerramos archivo
            sw.Flush()
            sw.Dispose()
            sw.Close()

        End Using
    End Sub
    'carga de datos desde archivo a las definiciones de alumnos
    Private Sub recordar_campos_cargar()
        ' Any read error is shown and swallowed, and the dialog still opens without autocomplete
        ' data.
        Try
            'primera carga de definiciones buscamos si existe el archvio
            If IO.File.Exists("configuracion\alumnos.txt") Then
                'abrimos el archivo para leer
                Using sr_txt As New IO.StreamReader("configuracion\alumnos.txt")
                    'separa los registros obtenidos por el archivo de configuracion
                    registros = sr_txt.ReadToEnd().Replace(vbNewLine, "").Split(";"c)
                    'cargamos los datos de cada registro en el control de texto para autocompletar
                    For Each reg As String In registros
                        Dim campos() As String = reg.Split("|"c)
                        ' Split always returns at least one element, so campos(0) exists even for
                        ' the empty trailing entry.
                        Me.txtNombreAlumno.AutoCompleteCustomSource.Add(campos(0))
                    Next
                End Using
            End If
        Catch ex As Exception
            MessageBoxes.Show("Error al cargar la configuración inicial" & vbNewLine & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    'buscar el datos para autocompletar
    Private Sub recordar_campos_buscar(ByVal nombreAlumno As String)
        ' Only an exact name match fills the fields, and a later duplicate overwrites an earlier
        ' one. Month and year are not restored.
        If registros IsNot Nothing Then
            'recorremos todos los datos
            For Each reg As String In registros
                'separa en campos los datos obtenidos x leer archivo
                Dim campos() As String = reg.Split("|"c)
                'el mandatorio
                If campos.Length > 1 Then
                    'buscamos el registro que coincida con el nombre del alumno
                    If campos(0) = nombreAlumno Then
                        Me.txtCurp.Text = campos(1)
                        Me.cbxNivelEducativo.Text = campos(2)
                        Me.txtAutRvoe.Text = campos(3)
                        Me.txtRFC.Text = campos(4)
                        Me.txtGrado.Text = campos(5)
                        Me.txtGrupo.Text = campos(6)
                        Me.txtSeccion.Text = campos(7)
                    End If
                End If
            Next
        End If
    End Sub
    'valida los campos de la pantalla
    Private Function CamposValidos() As Boolean
        ' Checks run in this order and stop at the first failure. Grade, group, section and year
        ' are never required.
        If Me.txtNombreAlumno.Text = "" Then
            MessageBoxes.Show("El campo " & Me.txtNombreAlumno.Tag.ToString & " no puede estar vacío.", "Campo vacío", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.txtNombreAlumno.Focus()
            Return False
        ElseIf Me.txtCurp.Text = "" Then
            'valida campo curp del alumno
            MessageBoxes.Show("El campo CURP no puede estar vacío.", "Campo vacío", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.txtCurp.Focus()
            Return False
        ElseIf Me.cbxMes.SelectedItem Is Nothing Then
            'valida mes 
            MessageBoxes.Show("El campo " & Me.cbxMes.Tag.ToString & " no puede estar vacío.", "Campo vacío", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.cbxMes.Focus()
            Return False
        ElseIf Me.cbxMes.SelectedItem.ToString = "" Then
            'valida mes vacio
            MessageBoxes.Show("El campo " & Me.cbxMes.Tag.ToString & " no puede estar vacío.", "Campo vacío", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.cbxMes.Focus()
            Return False
        ElseIf Me.cbxNivelEducativo.SelectedItem Is Nothing Then
            'valida campo nivel educativo
            MessageBoxes.Show("El campo " & Me.cbxNivelEducativo.Tag.ToString & " no puede estar vacío.", "Campo vacío", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.cbxNivelEducativo.Focus()
            Return False
        ElseIf Me.cbxNivelEducativo.SelectedItem.ToString = "" Then
            'valida campo nivel educativo vacio
            MessageBoxes.Show("El campo " & Me.cbxNivelEducativo.Tag.ToString & " no puede estar vacío.", "Campo vacío", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.cbxNivelEducativo.Focus()
            Return False
        ElseIf Me.txtAutRvoe.Text = "" Then
            'valida codigo del plantel
            MessageBoxes.Show("El campo " & Me.txtAutRvoe.Tag.ToString & " no puede estar vacío.", "Campo vacío", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.txtAutRvoe.Focus()
            Return False
        Else
            ' txtCurp.Tag first holds the label "CURP", and leaving the field replaces it with the
            ' check result. A CURP set by code without focus leaving keeps "CURP" and passes here.
            If Me.txtCurp.Tag IsNot Nothing Then
                If Me.txtCurp.Tag.ToString = "Incorrecto" Then
                    MessageBoxes.Show("El campo CURP no tiene un formato correcto.", "Campo inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.txtCurp.Focus()
                    Return False
                End If
            End If
            ' txtRFC has no designer Tag, so it is Nothing until the field is left holding text.
            If Me.txtRFC.Tag IsNot Nothing Then
                If Me.txtRFC.Tag.ToString = "Incorrecto" Then
                    MessageBoxes.Show("El campo RFC de pago no es obligatorio, pero si desea incluir uno debe tener." & vbNewLine & _
                                      "un formato de RFC correcto.", "Campo inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Me.txtRFC.Focus()
                    Return False
                End If
            End If
            Return True
        End If
    End Function
    Private Sub txtCurp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCurp.Leave
        Dim cliente As New clsCliente
        If cliente.validar_CURP(Me.txtCurp.Text) Then
            BalloonTip1.Remove(Me.txtCurp)
            Me.txtCurp.Tag = "Correcto"
        Else
            BalloonTip1.SetBalloonCaption(Me.txtCurp, "Puede que la CURP no este correcta.")
            BalloonTip1.ShowBalloon(Me.txtCurp)
            Me.txtCurp.Tag = "Incorrecto"
        End If
    End Sub
    Private Sub txtRFC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRFC.Leave
        Dim cliente As New clsCliente
        ' An empty RFC is allowed and clears the previous Tag.
        If Me.txtRFC.Text <> "" Then
            If cliente.validar_RFC(Me.txtRFC.Text) Then
                BalloonTip1.Remove(Me.txtRFC)
                Me.txtRFC.Tag = "Correcto"
            Else
                BalloonTip1.SetBalloonCaption(Me.txtRFC, "Puede que el RFC no este correcto")
                BalloonTip1.ShowBalloon(Me.txtRFC)
                Me.txtRFC.Tag = "Incorrecto"
            End If
        Else
            BalloonTip1.Remove(Me.txtRFC)
            Me.txtRFC.Tag = Nothing
        End If
    End Sub
    Private Sub frmCFDIIedu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'carga de datos recordatorios
        recordar_campos_cargar()
    End Sub
    ''' <summary>
    ''' Requires recordar_campos_cargar to have run at Load; otherwise registros is Nothing and
    ''' nothing is filled.
    ''' </summary>
    Private Sub txtNombreAlumno_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNombreAlumno.Leave
        recordar_campos_buscar(Me.txtNombreAlumno.Text)
    End Sub
End Class
