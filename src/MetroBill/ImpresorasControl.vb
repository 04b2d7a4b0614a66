Imports DevComponents.DotNetBar

Namespace MetroBill
''' <summary>
''' Panel of frmPrincipal (tile "Configurar impresoras") that assigns a printer to each series of the
''' current company. The rows live in OF_IMP through clsImpresoraSerie; clsEvlaFen prints a series
''' on the printer stored here.
''' </summary>
Public Class ImpresorasControl

    Private _tabla As DataTable

#Region "Propiedades"
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            If value Is _Commands Then Return
            Dim oldValue As MetroBillCommands = _Commands
            _Commands = value
            OnCommandsChanged(oldValue, value)
        End Set
    End Property

    Private _Commands As MetroBillCommands

    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If Not newValue Is Nothing Then
            Me.saveButton.Command = newValue.PrintersCommands.Save
            Me.cancelButton.Command = newValue.PrintersCommands.Cancel
        Else
            Me.saveButton.Command = Nothing
            Me.cancelButton.Command = Nothing
        End If
    End Sub
#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        For Each impresora As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            colImpresora.Items.Add(impresora)
        Next
        Dim impresoras As New clsImpresoraSerie
        _tabla = impresoras.obtener_impresoras_series(My.Settings.EmpresaID.ToString)
        If impresoras.mensajeDeError <> "" Then
            MessageBoxes.Show("Ocurrió un error al obtener las impresoras" & vbNewLine & impresoras.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        impresoras.Dispose()
        ' A stored printer that is not installed here is still offered, so its row can be shown.
        For Each fila As DataRow In _tabla.Rows
            If Not colImpresora.Items.Contains(fila("impresora").ToString) Then colImpresora.Items.Add(fila("impresora").ToString)
        Next
        dgvImpresoras.DataSource = _tabla
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Stores the rows of the grid. Returns True on success.
    ''' </summary>
    Public Function Guardar() As Boolean
        dgvImpresoras.EndEdit()
        Dim impresoras As New clsImpresoraSerie
        impresoras.actualiza_impresoras_series(_tabla, My.Settings.EmpresaID.ToString)
        If impresoras.mensajeDeError = "" Then
            MessageBoxes.Show("La información se guardó con éxito", "Éxito", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        End If
        MessageBoxes.Show("Hubo un error al guardar la información" & vbNewLine & impresoras.mensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return False
    End Function

End Class
End Namespace
