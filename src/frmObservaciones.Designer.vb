<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmObservaciones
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmObservaciones))
        Me.btnAgregarRegimen = New DevComponents.DotNetBar.ButtonX()
        Me.btnCerrar = New DevComponents.DotNetBar.ButtonX()
        Me.rtb = New System.Windows.Forms.RichTextBox()
        Me.RibbonBar1 = New DevComponents.DotNetBar.RibbonBar()
        Me.ItemContainer2 = New DevComponents.DotNetBar.ItemContainer()
        Me.btnCortar = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCopiar = New DevComponents.DotNetBar.ButtonItem()
        Me.btnPegar = New DevComponents.DotNetBar.ButtonItem()
        Me.ItemContainer1 = New DevComponents.DotNetBar.ItemContainer()
        Me.cbxFuente = New DevComponents.DotNetBar.ComboBoxItem()
        Me.cbxTamaño = New DevComponents.DotNetBar.ComboBoxItem()
        Me.ComboItem18 = New DevComponents.Editors.ComboItem()
        Me.ComboItem19 = New DevComponents.Editors.ComboItem()
        Me.ComboItem20 = New DevComponents.Editors.ComboItem()
        Me.ComboItem21 = New DevComponents.Editors.ComboItem()
        Me.ComboItem22 = New DevComponents.Editors.ComboItem()
        Me.ComboItem23 = New DevComponents.Editors.ComboItem()
        Me.ComboItem24 = New DevComponents.Editors.ComboItem()
        Me.ComboItem25 = New DevComponents.Editors.ComboItem()
        Me.ComboItem26 = New DevComponents.Editors.ComboItem()
        Me.ComboItem27 = New DevComponents.Editors.ComboItem()
        Me.ItemContainer3 = New DevComponents.DotNetBar.ItemContainer()
        Me.btnNegrita = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCursiva = New DevComponents.DotNetBar.ButtonItem()
        Me.btnSubrayada = New DevComponents.DotNetBar.ButtonItem()
        Me.btnTachada = New DevComponents.DotNetBar.ButtonItem()
        Me.btnColor = New DevComponents.DotNetBar.ColorPickerDropDown()
        Me.ItemContainer4 = New DevComponents.DotNetBar.ItemContainer()
        Me.btnIzquierda = New DevComponents.DotNetBar.ButtonItem()
        Me.btnCentro = New DevComponents.DotNetBar.ButtonItem()
        Me.btnDerecha = New DevComponents.DotNetBar.ButtonItem()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem5 = New DevComponents.Editors.ComboItem()
        Me.ComboItem6 = New DevComponents.Editors.ComboItem()
        Me.ComboItem7 = New DevComponents.Editors.ComboItem()
        Me.ComboItem8 = New DevComponents.Editors.ComboItem()
        Me.ComboItem9 = New DevComponents.Editors.ComboItem()
        Me.ComboItem10 = New DevComponents.Editors.ComboItem()
        Me.ComboItem11 = New DevComponents.Editors.ComboItem()
        Me.ComboItem12 = New DevComponents.Editors.ComboItem()
        Me.ComboItem13 = New DevComponents.Editors.ComboItem()
        Me.ComboItem14 = New DevComponents.Editors.ComboItem()
        Me.ComboItem15 = New DevComponents.Editors.ComboItem()
        Me.ComboItem16 = New DevComponents.Editors.ComboItem()
        Me.ComboItem17 = New DevComponents.Editors.ComboItem()
        Me.ComboItem28 = New DevComponents.Editors.ComboItem()
        Me.ComboItem29 = New DevComponents.Editors.ComboItem()
        Me.ComboItem30 = New DevComponents.Editors.ComboItem()
        Me.ComboItem31 = New DevComponents.Editors.ComboItem()
        Me.SuspendLayout()
        '
        'btnAgregarRegimen
        '
        Me.btnAgregarRegimen.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAgregarRegimen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAgregarRegimen.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnAgregarRegimen.Image = Global.My.Resources.Resources.Agregar1
        Me.btnAgregarRegimen.Location = New System.Drawing.Point(457, 272)
        Me.btnAgregarRegimen.Name = "btnAgregarRegimen"
        Me.btnAgregarRegimen.Size = New System.Drawing.Size(109, 29)
        Me.btnAgregarRegimen.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnAgregarRegimen.TabIndex = 19
        Me.btnAgregarRegimen.Text = "Agregar"
        '
        'btnCerrar
        '
        Me.btnCerrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCerrar.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.btnCerrar.Image = Global.My.Resources.Resources.Cancelar
        Me.btnCerrar.Location = New System.Drawing.Point(572, 272)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(109, 29)
        Me.btnCerrar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.btnCerrar.TabIndex = 20
        Me.btnCerrar.Text = "Cerrar"
        '
        'rtb
        '
        Me.rtb.AcceptsTab = True
        Me.rtb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtb.Location = New System.Drawing.Point(4, 35)
        Me.rtb.Name = "rtb"
        Me.rtb.ShowSelectionMargin = True
        Me.rtb.Size = New System.Drawing.Size(676, 231)
        Me.rtb.TabIndex = 21
        Me.rtb.Text = ""
        '
        'RibbonBar1
        '
        Me.RibbonBar1.AutoOverflowEnabled = False
        Me.RibbonBar1.BackColor = System.Drawing.Color.Transparent
        Me.RibbonBar1.BackgroundMouseOverStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.ContainerControlProcessDialogKey = True
        Me.RibbonBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RibbonBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ItemContainer2, Me.ItemContainer1, Me.ItemContainer3, Me.ItemContainer4})
        Me.RibbonBar1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.RibbonBar1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonBar1.Name = "RibbonBar1"
        Me.RibbonBar1.Size = New System.Drawing.Size(685, 29)
        Me.RibbonBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.RibbonBar1.TabIndex = 23
        Me.RibbonBar1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.TitleStyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.RibbonBar1.TitleVisible = False
        '
        'ItemContainer2
        '
        Me.ItemContainer2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer2.Name = "ItemContainer2"
        Me.ItemContainer2.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnCortar, Me.btnCopiar, Me.btnPegar})
        Me.ItemContainer2.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'btnCortar
        '
        Me.btnCortar.Image = Global.My.Resources.Resources.cut
        Me.btnCortar.Name = "btnCortar"
        '
        'btnCopiar
        '
        Me.btnCopiar.Image = Global.My.Resources.Resources.page_copy
        Me.btnCopiar.Name = "btnCopiar"
        '
        'btnPegar
        '
        Me.btnPegar.Image = Global.My.Resources.Resources.page_paste
        Me.btnPegar.Name = "btnPegar"
        Me.btnPegar.Text = "ButtonItem1"
        '
        'ItemContainer1
        '
        Me.ItemContainer1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer1.Name = "ItemContainer1"
        Me.ItemContainer1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.cbxFuente, Me.cbxTamaño})
        Me.ItemContainer1.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'cbxFuente
        '
        Me.cbxFuente.ComboWidth = 150
        Me.cbxFuente.DropDownHeight = 106
        Me.cbxFuente.DropDownWidth = 242
        Me.cbxFuente.FontCombo = True
        Me.cbxFuente.Name = "cbxFuente"
        Me.cbxFuente.Text = "Segoe"
        '
        'cbxTamaño
        '
        Me.cbxTamaño.ComboWidth = 50
        Me.cbxTamaño.DropDownHeight = 106
        Me.cbxTamaño.Items.AddRange(New Object() {Me.ComboItem18, Me.ComboItem19, Me.ComboItem20, Me.ComboItem21, Me.ComboItem22, Me.ComboItem23, Me.ComboItem24, Me.ComboItem25, Me.ComboItem26, Me.ComboItem27, Me.ComboItem28, Me.ComboItem29, Me.ComboItem30, Me.ComboItem31})
        Me.cbxTamaño.Name = "cbxTamaño"
        Me.cbxTamaño.Text = "8"
        '
        'ComboItem18
        '
        Me.ComboItem18.Text = "2"
        '
        'ComboItem19
        '
        Me.ComboItem19.Text = "4"
        '
        'ComboItem20
        '
        Me.ComboItem20.Text = "6"
        '
        'ComboItem21
        '
        Me.ComboItem21.Text = "8"
        '
        'ComboItem22
        '
        Me.ComboItem22.Text = "10"
        '
        'ComboItem23
        '
        Me.ComboItem23.Text = "12"
        '
        'ComboItem24
        '
        Me.ComboItem24.Text = "14"
        '
        'ComboItem25
        '
        Me.ComboItem25.Text = "16"
        '
        'ComboItem26
        '
        Me.ComboItem26.Text = "18"
        '
        'ComboItem27
        '
        Me.ComboItem27.Text = "20"
        '
        'ItemContainer3
        '
        Me.ItemContainer3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer3.Name = "ItemContainer3"
        Me.ItemContainer3.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnNegrita, Me.btnCursiva, Me.btnSubrayada, Me.btnTachada, Me.btnColor})
        Me.ItemContainer3.TitleStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.ItemContainer3.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'btnNegrita
        '
        Me.btnNegrita.Image = Global.My.Resources.Resources.text_bold
        Me.btnNegrita.Name = "btnNegrita"
        '
        'btnCursiva
        '
        Me.btnCursiva.Image = Global.My.Resources.Resources.text_italic
        Me.btnCursiva.Name = "btnCursiva"
        '
        'btnSubrayada
        '
        Me.btnSubrayada.Image = Global.My.Resources.Resources.text_underline
        Me.btnSubrayada.Name = "btnSubrayada"
        '
        'btnTachada
        '
        Me.btnTachada.Image = Global.My.Resources.Resources.text_strikethroungh
        Me.btnTachada.Name = "btnTachada"
        '
        'btnColor
        '
        Me.btnColor.Image = Global.My.Resources.Resources.font
        Me.btnColor.Name = "btnColor"
        '
        'ItemContainer4
        '
        Me.ItemContainer4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemContainer4.Name = "ItemContainer4"
        Me.ItemContainer4.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnIzquierda, Me.btnCentro, Me.btnDerecha})
        Me.ItemContainer4.TitleStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        'btnIzquierda
        '
        Me.btnIzquierda.Image = Global.My.Resources.Resources.text_align_left
        Me.btnIzquierda.Name = "btnIzquierda"
        '
        'btnCentro
        '
        Me.btnCentro.Image = Global.My.Resources.Resources.text_align_center
        Me.btnCentro.Name = "btnCentro"
        '
        'btnDerecha
        '
        Me.btnDerecha.Image = Global.My.Resources.Resources.text_align_right
        Me.btnDerecha.Name = "btnDerecha"
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "2"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "4"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "6"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "8"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "10"
        '
        'ComboItem6
        '
        Me.ComboItem6.Text = "12"
        '
        'ComboItem7
        '
        Me.ComboItem7.Text = "14"
        '
        'ComboItem8
        '
        Me.ComboItem8.Text = "16"
        '
        'ComboItem9
        '
        Me.ComboItem9.Text = "18"
        '
        'ComboItem10
        '
        Me.ComboItem10.Text = "20"
        '
        'ComboItem11
        '
        Me.ComboItem11.Text = "22"
        '
        'ComboItem12
        '
        Me.ComboItem12.Text = "24"
        '
        'ComboItem13
        '
        Me.ComboItem13.Text = "32"
        '
        'ComboItem15
        '
        Me.ComboItem15.Text = "64"
        '
        'ComboItem16
        '
        Me.ComboItem16.Text = "82"
        '
        'ComboItem17
        '
        Me.ComboItem17.Text = "128"
        '
        'ComboItem28
        '
        Me.ComboItem28.Text = "24"
        '
        'ComboItem29
        '
        Me.ComboItem29.Text = "32"
        '
        'ComboItem30
        '
        Me.ComboItem30.Text = "48"
        '
        'ComboItem31
        '
        Me.ComboItem31.Text = "80"
        '
        'frmObservaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(685, 311)
        Me.Controls.Add(Me.RibbonBar1)
        Me.Controls.Add(Me.rtb)
        Me.Controls.Add(Me.btnCerrar)
        Me.Controls.Add(Me.btnAgregarRegimen)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(250, 150)
        Me.Name = "frmObservaciones"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Agregar observaciones"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAgregarRegimen As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCerrar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents rtb As System.Windows.Forms.RichTextBox
    Friend WithEvents RibbonBar1 As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer3 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents btnNegrita As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCursiva As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnSubrayada As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer4 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents btnIzquierda As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCentro As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnDerecha As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer1 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents cbxFuente As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents cbxTamaño As DevComponents.DotNetBar.ComboBoxItem
    Friend WithEvents ComboItem18 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem19 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem20 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem21 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem22 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem23 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem24 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem25 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem26 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem27 As DevComponents.Editors.ComboItem
    Friend WithEvents btnPegar As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem6 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem7 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem8 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem9 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem10 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem11 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem12 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem13 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem14 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem15 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem16 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem17 As DevComponents.Editors.ComboItem
    Friend WithEvents ItemContainer2 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents btnCortar As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnCopiar As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnTachada As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnColor As DevComponents.DotNetBar.ColorPickerDropDown
    Friend WithEvents ComboItem28 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem29 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem30 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem31 As DevComponents.Editors.ComboItem
End Class
