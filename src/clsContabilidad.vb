' Supplies fixed lookup lists for combo boxes. Each public method builds a two-column DataTable in
' memory, one column for visible text and one for a code, and binds it as the combo's data source,
' so callers read the chosen code through SelectedValue. No database is touched and the methods
' share no state, so they can be called in any order.
Imports System.Data.OleDb

Public Class clsContabilidad : Implements IDisposable

    Private _strMensajeDeError As String

    Public ReadOnly Property mensajeDeError As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    ''' <summary>
    ''' Binds the twelve Spanish month names with zero-padded two-digit codes. The codes are
    ''' strings, so choosing MARZO gives SelectedValue "03", not the number 3.
    ''' </summary>
    Public Sub colocar_Mes(ByRef combo As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim dtbMeses As New DataTable()
        dtbMeses.Columns.Add("mes")
        dtbMeses.Columns.Add("codigo")
        dtbMeses.Rows.Add("ENERO", "01")
        dtbMeses.Rows.Add("FEBRERO", "02")
        dtbMeses.Rows.Add("MARZO", "03")
        dtbMeses.Rows.Add("ABRIL", "04")
        dtbMeses.Rows.Add("MAYO", "05")
        dtbMeses.Rows.Add("JUNIO", "06")
        dtbMeses.Rows.Add("JULIO", "07")
        dtbMeses.Rows.Add("AGOSTO", "08")
        dtbMeses.Rows.Add("SEPTIEMBRE", "09")
        dtbMeses.Rows.Add("OCTUBRE", "10")
        dtbMeses.Rows.Add("NOVIEMBRE", "11")
        dtbMeses.Rows.Add("DICIEMBRE", "12")
        combo.DataSource = dtbMeses
        combo.DisplayMember = "mes"
        combo.ValueMember = "codigo"
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Binds the two submission kinds; the value is the single letter N for Normal or C for
    ''' Complementaria.
    ''' </summary>
    Public Sub colocar_TipoEnvio(ByRef combo As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim dtbTipoEnvio As New DataTable()
        dtbTipoEnvio.Columns.Add("tipo")
        dtbTipoEnvio.Columns.Add("codigo")
        dtbTipoEnvio.Rows.Add("Normal", "N")
        dtbTipoEnvio.Rows.Add("Complementaria", "C")
        combo.DataSource = dtbTipoEnvio
        combo.DisplayMember = "tipo"
        combo.ValueMember = "codigo"
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Binds the four request kinds, each keyed by a two-letter code such as AF or CO.
    ''' </summary>
    Public Sub colocar_TipoSolicitud(ByRef combo As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim dtbTipoSolicitud As New DataTable()
        dtbTipoSolicitud.Columns.Add("tipo")
        dtbTipoSolicitud.Columns.Add("codigo")
        dtbTipoSolicitud.Rows.Add("Acto de Fiscalización", "AF")
        dtbTipoSolicitud.Rows.Add("Fiscalización Compulsa", "FC")
        dtbTipoSolicitud.Rows.Add("Devolución", "DE")
        dtbTipoSolicitud.Rows.Add("Compensación", "CO")
        combo.DataSource = dtbTipoSolicitud
        combo.DisplayMember = "tipo"
        combo.ValueMember = "codigo"
        GC.Collect()
    End Sub

#Region "IDisposable Support"
    Private disposedValue As Boolean = False ' Para detectar llamadas redundantes

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Only the first call clears the error message; the flag is set on every call, so repeated
        ' Dispose calls do nothing more.
        If Not Me.disposedValue Then
            If disposing Then
            End If

            Me._strMensajeDeError = Nothing
        End If
        Me.disposedValue = True
    End Sub

    Sub New()

    End Sub

    ' Visual Basic agrega este código para implementar correctamente el modelo desechable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Coloque el código de limpieza en Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
