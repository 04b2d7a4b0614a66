' Reads and writes the cat_RegimenFiscal table: obtener_regimenes returns it whole,
' actualiza_regimenes sends an edited DataTable back through the connector's acutalizar_tabla, and
' colocar_regimenes binds it to a ComboBoxEx. Each call opens and disposes its own connector and
' copies its error text into mensajeDeError.
Imports System.Windows.Forms
Imports DevComponents.DotNetBar.Controls

Public Class clsRegimenes
    Implements IDisposable

    Private _strMensajeDeError As String
    Private disposedValue As Boolean 'To detect redundant calls

    Public ReadOnly Property mensajeDeError() As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    Public Function obtener_regimenes() As DataTable
        Dim tipo_regimenes As DataTable
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        tipo_regimenes = bd.consultar_tabla("SELECT * FROM cat_RegimenFiscal")
        _strMensajeDeError = bd.mensaje_de_error
        bd.Dispose()
        GC.Collect()
        Return tipo_regimenes
    End Function

    ''' <summary>
    ''' The table name matches the one obtener_regimenes reads, so a table loaded there can be
    ''' edited and sent back through this method.
    ''' </summary>
    Public Sub actualiza_regimenes(ByVal tipo_regimenes As DataTable)
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        bd.acutalizar_tabla(tipo_regimenes, "cat_RegimenFiscal")
        _strMensajeDeError = bd.mensaje_de_error
        bd.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Binds reg_ID as the value and a display text joined in SQL from the key and description, so
    ''' key A1 with description Uno shows as A1-Uno. DataSource is assigned even if the query
    ''' failed.
    ''' </summary>
    Public Sub colocar_regimenes(ByRef combo_regimenes As ComboBoxEx)
        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        combo_regimenes.DataSource = bd.consultar_tabla("SELECT reg_ID, reg_clave + '-' + reg_descripcion as reg_descripcion FROM " & _
                                                       " cat_RegimenFiscal")
        combo_regimenes.DisplayMember = "reg_descripcion"
        combo_regimenes.ValueMember = "reg_ID"
        _strMensajeDeError = bd.mensaje_de_error
        bd.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' disposedValue turns repeat calls into no-ops; the only state released is the error text.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' free other state (managed objects).
            End If

            ' free your own state (unmanaged objects).
            ' set large fields to null.

            _strMensajeDeError = Nothing
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).
    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
