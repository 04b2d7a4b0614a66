' Declares the controls and private state of a SlidePanel that hosts a DotNetBar Wizard, and
' releases them on disposal. The fields cover several kinds of control: wizard pages, labels and
' text boxes, buttons, check boxes and a radio button, two embedded WebBrowser controls, grid
' column objects and a validation Highlighter. The disposal override frees the designer's
' component container before handing control to the base panel.
Imports System.Xml.XPath
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports DevComponents.Editors
Imports DevComponents.DotNetBar.Validator
Imports DevComponents
Imports TimbradoRV

Namespace MetroBill
Partial Public Class TutorialControl
    Inherits DevComponents.DotNetBar.Controls.SlidePanel

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose call, not from a finalizer. It can
        ' be Nothing when no component was ever placed in it, so the null test avoids a
        ' NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths so that the SlidePanel frees its own handles and child
        ' controls whether or not the container existed.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses attach event handlers to these fields, and reassigning a
    ''' field moves those handlers to the new object. Friend makes each control reachable from
    ''' anywhere in the assembly.
    ''' </summary>
    Friend WithEvents chbTerminos As System.Windows.Forms.CheckBox
    Friend WithEvents wbrTerminos As System.Windows.Forms.WebBrowser
    Friend WithEvents pageBienvenida As DevComponents.DotNetBar.WizardPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Wizard1 As DevComponents.DotNetBar.Wizard
    ''' <summary>
    ''' Column objects appear only after they are added to a DataGridView's Columns collection.
    ''' </summary>
    Friend WithEvents idRegimen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents eliminarReg As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents REGIMEN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTipoSello As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtPagare As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtRFC As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblRFC As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnRFCVerificar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pageManifiesto As DevComponents.DotNetBar.WizardPage
    Friend WithEvents LabelX33 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnFirmar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents wbManifiesto As System.Windows.Forms.WebBrowser
    Friend WithEvents PanelEx5 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pxTitulo As DevComponents.DotNetBar.PanelEx
    Friend WithEvents pxFiel As DevComponents.DotNetBar.PanelEx
    Friend WithEvents lbxContrasenaFIEL As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnLlavePrivadaFIEL As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCertificadoFIEL As DevComponents.DotNetBar.ButtonX
    ''' <summary>
    ''' This box holds the password as plain text in the control's Text property for as long as the
    ''' control lives.
    ''' </summary>
    Friend WithEvents txtContrasenaFIEL As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtLlavePrivadaFIEL As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtCertificadoFIEL As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX36 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX35 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX34 As DevComponents.DotNetBar.LabelX
    ''' <summary>
    ''' The Highlighter draws a coloured border around the controls assigned to it, giving visual
    ''' feedback on validation.
    ''' </summary>
    Friend WithEvents hlResaltador As DevComponents.DotNetBar.Validator.Highlighter
    Friend WithEvents Sucursal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents eliminar As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents ColumnID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnSerie As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnInicio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnFin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnUltimo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tipo As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents ColumnVigente As DevComponents.DotNetBar.Controls.DataGridViewCheckBoxXColumn
    Friend WithEvents chbLogo As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnRecuperarLic As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Label5 As Label
    Friend WithEvents rdbRecuperarLic As RadioButton
    Friend WithEvents txtRFCRecuperarLic As DevComponents.DotNetBar.Controls.TextBoxX

    ''' <summary>
    ''' Until assigned, this integer is 0 and the two flags below are False.
    ''' </summary>
    Private _codigoSucursal As Integer

    Private _estaLlenando As Boolean
    Private _esPrimeraVez As Boolean

    'Efectos en cajas de texto

    Private _Commands As MetroBillCommands

End Class
End Namespace
