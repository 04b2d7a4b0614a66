<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCFDIIedu
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCFDIIedu))
        Me.txtCurp = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cbxNivelEducativo = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Preescolar = New DevComponents.Editors.ComboItem()
        Me.Primaria = New DevComponents.Editors.ComboItem()
        Me.Secundaria = New DevComponents.Editors.ComboItem()
        Me.Profesional_técnico = New DevComponents.Editors.ComboItem()
        Me.Bachillerato = New DevComponents.Editors.ComboItem()
        Me.txtAutRvoe = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.txtRFC = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.lblPersona = New DevComponents.DotNetBar.LabelX()
        Me.labelX5 = New DevComponents.DotNetBar.LabelX()
        Me.labelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtNombreAlumno = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblNombre = New DevComponents.DotNetBar.LabelX()
        Me.btnAceptar = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancelButton = New DevComponents.DotNetBar.ButtonX()
        Me.BalloonTip1 = New DevComponents.DotNetBar.BalloonTip()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbxMes = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem12 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboItem11 = New DevComponents.Editors.ComboItem()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtGrado = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtGrupo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtSeccion = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.txtAno = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.SuspendLayout()
        '
        'txtCurp
        '
        Me.txtCurp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtCurp.Border.Class = "TextBoxBorder"
        Me.txtCurp.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCurp.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCurp.ForeColor = System.Drawing.Color.Black
        Me.txtCurp.Location = New System.Drawing.Point(118, 93)
        Me.txtCurp.MaxLength = 20
        Me.txtCurp.Name = "txtCurp"
        Me.txtCurp.Size = New System.Drawing.Size(170, 20)
        Me.txtCurp.TabIndex = 4
        Me.txtCurp.Tag = "CURP"
        Me.ToolTip1.SetToolTip(Me.txtCurp, "Atributo requerido para indicar la CURP del alumno de la institución educativa.")
        '
        'cbxNivelEducativo
        '
        Me.cbxNivelEducativo.AutoCompleteCustomSource.AddRange(New String() {"Preescolar", "Primaria", "Secundaria", "Profesional técnico", "Bachillerato o s" & _
                        "u equivalente"})
        Me.cbxNivelEducativo.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbxNivelEducativo.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxNivelEducativo.DisplayMember = "Text"
        Me.cbxNivelEducativo.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxNivelEducativo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxNivelEducativo.FormattingEnabled = True
        Me.cbxNivelEducativo.ItemHeight = 16
        Me.cbxNivelEducativo.Items.AddRange(New Object() {Me.Preescolar, Me.Primaria, Me.Secundaria, Me.Profesional_técnico, Me.Bachillerato})
        Me.cbxNivelEducativo.Location = New System.Drawing.Point(118, 119)
        Me.cbxNivelEducativo.Name = "cbxNivelEducativo"
        Me.cbxNivelEducativo.Size = New System.Drawing.Size(170, 22)
        Me.cbxNivelEducativo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxNivelEducativo.TabIndex = 6
        Me.cbxNivelEducativo.Tag = "Nivel educativo"
        Me.ToolTip1.SetToolTip(Me.cbxNivelEducativo, "Atributo requerido para indicar el nivel educativo que cursa el alumno.")
        '
        'Preescolar
        '
        Me.Preescolar.Text = "Preescolar"
        '
        'Primaria
        '
        Me.Primaria.Text = "Primaria"
        '
        'Secundaria
        '
        Me.Secundaria.Text = "Secundaria"
        '
        'Profesional_técnico
        '
        Me.Profesional_técnico.Text = "Profesional técnico"
        '
        'Bachillerato
        '
        Me.Bachillerato.Text = "Bachillerato o su equivalente"
        '
        'txtAutRvoe
        '
        Me.txtAutRvoe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtAutRvoe.Border.Class = "TextBoxBorder"
        Me.txtAutRvoe.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAutRvoe.ForeColor = System.Drawing.Color.Black
        Me.txtAutRvoe.Location = New System.Drawing.Point(118, 199)
        Me.txtAutRvoe.MaxLength = 50
        Me.txtAutRvoe.Name = "txtAutRvoe"
        Me.txtAutRvoe.Size = New System.Drawing.Size(239, 20)
        Me.txtAutRvoe.TabIndex = 18
        Me.txtAutRvoe.Tag = "AutRVOE"
        Me.ToolTip1.SetToolTip(Me.txtAutRvoe, resources.GetString("txtAutRvoe.ToolTip"))
        '
        'LabelX11
        '
        '
        '
        '
        Me.LabelX11.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX11.ForeColor = System.Drawing.Color.Red
        Me.LabelX11.Location = New System.Drawing.Point(12, 200)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(100, 18)
        Me.LabelX11.TabIndex = 17
        Me.LabelX11.Text = "*Clave CCT:"
        Me.LabelX11.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtRFC
        '
        Me.txtRFC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtRFC.Border.Class = "TextBoxBorder"
        Me.txtRFC.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtRFC.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRFC.ForeColor = System.Drawing.Color.Black
        Me.txtRFC.Location = New System.Drawing.Point(118, 225)
        Me.txtRFC.MaxLength = 13
        Me.txtRFC.Name = "txtRFC"
        Me.txtRFC.Size = New System.Drawing.Size(170, 20)
        Me.txtRFC.TabIndex = 20
        Me.ToolTip1.SetToolTip(Me.txtRFC, "Atributo opcional para indicar el RFC de quien realiza el pago cuando sea diferen" & _
                "te a quien recibe el servicio.")
        '
        'LabelX8
        '
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(37, 226)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(75, 18)
        Me.LabelX8.TabIndex = 19
        Me.LabelX8.Text = "RFC Pago:"
        Me.LabelX8.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'lblPersona
        '
        '
        '
        '
        Me.lblPersona.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblPersona.ForeColor = System.Drawing.Color.Red
        Me.lblPersona.Location = New System.Drawing.Point(37, 94)
        Me.lblPersona.Name = "lblPersona"
        Me.lblPersona.Size = New System.Drawing.Size(75, 18)
        Me.lblPersona.TabIndex = 3
        Me.lblPersona.Text = "*CURP:"
        Me.lblPersona.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'labelX5
        '
        '
        '
        '
        Me.labelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX5.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelX5.Location = New System.Drawing.Point(12, 1)
        Me.labelX5.Name = "labelX5"
        Me.labelX5.Size = New System.Drawing.Size(345, 60)
        Me.labelX5.TabIndex = 0
        Me.labelX5.Text = "Agregar Complemento" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Instituciones E" & _
            "ducativas"
        '
        'labelX2
        '
        '
        '
        '
        Me.labelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.labelX2.ForeColor = System.Drawing.Color.Red
        Me.labelX2.Location = New System.Drawing.Point(5, 68)
        Me.labelX2.Name = "labelX2"
        Me.labelX2.Size = New System.Drawing.Size(107, 18)
        Me.labelX2.TabIndex = 1
        Me.labelX2.Text = "*Nombre del Alumno:"
        Me.labelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtNombreAlumno
        '
        Me.txtNombreAlumno.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtNombreAlumno.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtNombreAlumno.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtNombreAlumno.Border.Class = "TextBoxBorder"
        Me.txtNombreAlumno.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtNombreAlumno.ForeColor = System.Drawing.Color.Black
        Me.txtNombreAlumno.Location = New System.Drawing.Point(118, 67)
        Me.txtNombreAlumno.MaxLength = 100
        Me.txtNombreAlumno.Name = "txtNombreAlumno"
        Me.txtNombreAlumno.Size = New System.Drawing.Size(239, 20)
        Me.txtNombreAlumno.TabIndex = 2
        Me.txtNombreAlumno.Tag = "Nombre del alumno"
        Me.ToolTip1.SetToolTip(Me.txtNombreAlumno, "Atributo requerido para indicar el nombre del Alumno.")
        '
        'lblNombre
        '
        '
        '
        '
        Me.lblNombre.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblNombre.ForeColor = System.Drawing.Color.Red
        Me.lblNombre.Location = New System.Drawing.Point(6, 121)
        Me.lblNombre.Name = "lblNombre"
        Me.lblNombre.Size = New System.Drawing.Size(106, 18)
        Me.lblNombre.TabIndex = 5
        Me.lblNombre.Text = "*Nivel Educativo:"
        Me.lblNombre.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'btnAceptar
        '
        Me.btnAceptar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAceptar.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnAceptar.Image = Global.My.Resources.Resources.Aceptar
        Me.btnAceptar.Location = New System.Drawing.Point(180, 281)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(88, 29)
        Me.btnAceptar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnAceptar.TabIndex = 21
        Me.btnAceptar.Text = "&Aceptar"
        '
        'btnCancelButton
        '
        Me.btnCancelButton.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancelButton.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueWithBackground
        Me.btnCancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelButton.Image = Global.My.Resources.Resources.Cancelar
        Me.btnCancelButton.Location = New System.Drawing.Point(283, 281)
        Me.btnCancelButton.Name = "btnCancelButton"
        Me.btnCancelButton.Size = New System.Drawing.Size(88, 29)
        Me.btnCancelButton.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnCancelButton.TabIndex = 22
        Me.btnCancelButton.Text = "&Cancelar"
        '
        'cbxMes
        '
        Me.cbxMes.AutoCompleteCustomSource.AddRange(New String() {"Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"})
        Me.cbxMes.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cbxMes.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cbxMes.DisplayMember = "Text"
        Me.cbxMes.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxMes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxMes.FormattingEnabled = True
        Me.cbxMes.ItemHeight = 16
        Me.cbxMes.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2, Me.ComboItem3, Me.ComboItem4, Me.ComboItem5, Me.ComboItem12, Me.ComboItem6, Me.ComboItem7, Me.ComboItem8, Me.ComboItem9, Me.ComboItem10, Me.ComboItem11})
        Me.cbxMes.Location = New System.Drawing.Point(209, 172)
        Me.cbxMes.Name = "cbxMes"
        Me.cbxMes.Size = New System.Drawing.Size(85, 22)
        Me.cbxMes.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cbxMes.TabIndex = 14
        Me.cbxMes.Tag = "Mes"
        Me.ToolTip1.SetToolTip(Me.cbxMes, "Atributo requerido para indicar el nivel educativo que cursa el alumno.")
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "Enero"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "Febrero"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "Marzo"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "Abril"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "Mayo"
        '
        'ComboItem12
        '
        Me.ComboItem12.Text = "Junio"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "Julio"
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "Agosto"
        '
        'ComboItem8
        '
        Me.ComboItem8.Text = "Septiembre"
        '
        'ComboItem9
        '
        Me.ComboItem9.Text = "Octubre"
        '
        'ComboItem10
        '
        Me.ComboItem10.Text = "Noviembre"
        '
        'ComboItem11
        '
        Me.ComboItem11.Text = "Diciembre"
        '
        'LabelX3
        '
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(66, 148)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(46, 18)
        Me.LabelX3.TabIndex = 7
        Me.LabelX3.Text = "Grado:"
        Me.LabelX3.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtGrado
        '
        Me.txtGrado.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtGrado.Border.Class = "TextBoxBorder"
        Me.txtGrado.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGrado.ForeColor = System.Drawing.Color.Black
        Me.txtGrado.Location = New System.Drawing.Point(118, 147)
        Me.txtGrado.MaxLength = 50
        Me.txtGrado.Name = "txtGrado"
        Me.txtGrado.Size = New System.Drawing.Size(97, 20)
        Me.txtGrado.TabIndex = 8
        Me.txtGrado.Tag = "Grado"
        '
        'LabelX4
        '
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(207, 148)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(46, 18)
        Me.LabelX4.TabIndex = 9
        Me.LabelX4.Text = "Grupo:"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtGrupo
        '
        Me.txtGrupo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtGrupo.Border.Class = "TextBoxBorder"
        Me.txtGrupo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtGrupo.ForeColor = System.Drawing.Color.Black
        Me.txtGrupo.Location = New System.Drawing.Point(255, 147)
        Me.txtGrupo.MaxLength = 50
        Me.txtGrupo.Name = "txtGrupo"
        Me.txtGrupo.Size = New System.Drawing.Size(102, 20)
        Me.txtGrupo.TabIndex = 10
        Me.txtGrupo.Tag = "Grupo"
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(66, 174)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(46, 18)
        Me.LabelX1.TabIndex = 11
        Me.LabelX1.Text = "Sección:"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtSeccion
        '
        Me.txtSeccion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtSeccion.Border.Class = "TextBoxBorder"
        Me.txtSeccion.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSeccion.ForeColor = System.Drawing.Color.Black
        Me.txtSeccion.Location = New System.Drawing.Point(118, 173)
        Me.txtSeccion.MaxLength = 50
        Me.txtSeccion.Name = "txtSeccion"
        Me.txtSeccion.Size = New System.Drawing.Size(56, 20)
        Me.txtSeccion.TabIndex = 12
        Me.txtSeccion.Tag = "Sección"
        '
        'LabelX6
        '
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.ForeColor = System.Drawing.Color.Red
        Me.LabelX6.Location = New System.Drawing.Point(175, 174)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(29, 18)
        Me.LabelX6.TabIndex = 13
        Me.LabelX6.Text = "Mes:"
        Me.LabelX6.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX7
        '
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(292, 174)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(29, 18)
        Me.LabelX7.TabIndex = 15
        Me.LabelX7.Text = "Año:"
        Me.LabelX7.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtAno
        '
        Me.txtAno.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        '
        '
        Me.txtAno.Border.Class = "TextBoxBorder"
        Me.txtAno.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtAno.ForeColor = System.Drawing.Color.Black
        Me.txtAno.Location = New System.Drawing.Point(323, 173)
        Me.txtAno.MaxLength = 50
        Me.txtAno.Name = "txtAno"
        Me.txtAno.Size = New System.Drawing.Size(34, 20)
        Me.txtAno.TabIndex = 16
        Me.txtAno.Tag = "Año"
        '
        'LabelX9
        '
        '
        '
        '
        Me.LabelX9.BackColor = System.Drawing.Color.Transparent
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.ForeColor = System.Drawing.Color.Red
        Me.LabelX9.Location = New System.Drawing.Point(12, 252)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(259, 23)
        Me.LabelX9.TabIndex = 28
        Me.LabelX9.Text = "*Nota: Los campos con (*) son obligatorios"
        Me.LabelX9.TextLineAlignment = System.Drawing.StringAlignment.Near
        Me.LabelX9.WordWrap = True
        '
        'frmCFDIIedu
        '
        Me.AcceptButton = Me.btnAceptar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(383, 321)
        Me.Controls.Add(Me.LabelX9)
        Me.Controls.Add(Me.cbxMes)
        Me.Controls.Add(Me.btnCancelButton)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.txtCurp)
        Me.Controls.Add(Me.cbxNivelEducativo)
        Me.Controls.Add(Me.txtGrupo)
        Me.Controls.Add(Me.txtAno)
        Me.Controls.Add(Me.txtSeccion)
        Me.Controls.Add(Me.txtGrado)
        Me.Controls.Add(Me.txtAutRvoe)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.txtRFC)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.lblPersona)
        Me.Controls.Add(Me.labelX5)
        Me.Controls.Add(Me.labelX2)
        Me.Controls.Add(Me.txtNombreAlumno)
        Me.Controls.Add(Me.lblNombre)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(393, 354)
        Me.MinimumSize = New System.Drawing.Size(393, 354)
        Me.Name = "frmCFDIIedu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar IEDU"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtCurp As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cbxNivelEducativo As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtAutRvoe As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtRFC As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblPersona As DevComponents.DotNetBar.LabelX
    Private WithEvents labelX5 As DevComponents.DotNetBar.LabelX
    Private WithEvents labelX2 As DevComponents.DotNetBar.LabelX
    Private WithEvents txtNombreAlumno As DevComponents.DotNetBar.Controls.TextBoxX
    Private WithEvents lblNombre As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnAceptar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Preescolar As DevComponents.Editors.ComboItem
    Friend WithEvents Primaria As DevComponents.Editors.ComboItem
    Friend WithEvents Secundaria As DevComponents.Editors.ComboItem
    Friend WithEvents Profesional_técnico As DevComponents.Editors.ComboItem
    Friend WithEvents Bachillerato As DevComponents.Editors.ComboItem
    Friend WithEvents btnCancelButton As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BalloonTip1 As DevComponents.DotNetBar.BalloonTip
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtGrado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtGrupo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtSeccion As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtAno As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cbxMes As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem12 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem7 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem8 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem9 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem10 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem11 As DevComponents.Editors.ComboItem
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
End Class
