' Declares the designer-maintained controls of a Windows Forms user control: two DotNetBar grid
' columns, a DotNetBar grid with button, text and combo columns, labels, a panel, a check box,
' buttons and a text box, plus two private non-control fields. Because every control is Friend
' WithEvents, code in the same assembly can reach it, and methods can handle its events through
' Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NominaControl
    Inherits System.Windows.Forms.UserControl

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The same base name is declared with two column types, a DotNetBar double-input column and a
    ''' plain text column, so code must pick the field by its exact name.
    ''' </summary>
    Friend WithEvents importeHoras0 As DevComponents.DotNetBar.Controls.DataGridViewDoubleInputColumn
    Friend WithEvents importeHoras As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chbGenerarPDF As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnOrigenRecurso As DevComponents.DotNetBar.ButtonX
    Friend WithEvents PanelEx6 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents LabelX51 As DevComponents.DotNetBar.LabelX
    Friend WithEvents lblSumaOtrosPagos As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX52 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dgvOtrosPagos As DevComponents.DotNetBar.Controls.DataGridViewX
    ''' <summary>
    ''' This column set and the one starting at EliminarOtrosPagos use the same column types in the
    ''' same order: button, text, standard combo, text, text, DotNetBar combo, text.
    ''' </summary>
    Friend WithEvents Eliminar1 As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents claveDeduccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents conceptoDeduccion As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents codigoDeduccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoDeduccion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Deducciones As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
    Friend WithEvents importeDed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EliminarOtrosPagos As DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
    Friend WithEvents claveOtrosPagos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents conceptoOtrosPagos As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents codigoOtrosPagos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tipoOtrosPagos As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OtrosPagos As DevComponents.DotNetBar.Controls.DataGridViewComboBoxExColumn
    Friend WithEvents importeOtr As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A TextBoxX holds text, so an amount typed here must be parsed before it is used in
    ''' arithmetic.
    ''' </summary>
    Friend WithEvents txtSubsidioCausado As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblSubsidioCausado As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnSeparacion As DevComponents.DotNetBar.ButtonX

    Private _Commands As MetroBill.MetroBillCommands
    ''' <summary>
    ''' Typed As Object, so it is Nothing until assigned, and any use beyond Object's own members
    ''' needs a cast or late binding.
    ''' </summary>
    Private importeGravadoDed As Object
End Class
