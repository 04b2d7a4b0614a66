' Reads and writes the bank catalogue table cat_bancos through clsConectorBD. Each public method
' builds its own connector from the connection string and connection type in the application
' settings, runs one query or update, copies the connector's error text into _strMensajeDeError
' and disposes the connector. After any call, the caller reads mensajeDeError; an empty string
' means the connector reported no error. Only the most recent call's message is kept.
Imports clsConectorBD

Public Class clsBancos

    Implements IDisposable

    Private _strMensajeDeError As String

    Public Sub colocar_bancos_conector(ByVal sucursal As String, ByRef combo As DevComponents.DotNetBar.Controls.ComboBoxEx)

        Dim Conector As clsConectorBD.clsConectorBD

        Conector = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' Only rows with ban_estatus = true are loaded for the combo, whereas obtener_bancos
        ' returns every row.
        combo.DataSource = Conector.consultar_tabla("SELECT * FROM cat_bancos where ban_estatus = true")
        ' The display and value columns are bound only when the query reported no error, so a
        ' failed load leaves the combo without these column bindings.
        If Conector.mensaje_de_error = "" Then
            combo.DisplayMember = "ban_nombre"
            combo.ValueMember = "ban_ID"
        End If

        ' The message is copied before disposal because it lives on the connector.
        _strMensajeDeError = Conector.mensaje_de_error
        Conector.Dispose()
        Conector.Dispose()
        GC.Collect()
    End Sub

    Public Function obtener_bancos() As DataTable

        Dim obj_Tabla_Bancos As DataTable

        Dim Conector As clsConectorBD.clsConectorBD

        Conector = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        obj_Tabla_Bancos = Conector.consultar_tabla("SELECT * FROM cat_bancos")
        _strMensajeDeError = Conector.mensaje_de_error
        Conector.Dispose()
        GC.Collect()
        Return obj_Tabla_Bancos
    End Function

    Public ReadOnly Property mensajeDeError() As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    Public Sub actualiza_bancos(ByVal tipo_regimenes As DataTable)

        Dim Conector As clsConectorBD.clsConectorBD

        Conector = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' The rows passed in are written back to cat_bancos, whatever the parameter's name
        ' suggests.
        Conector.acutalizar_tabla(tipo_regimenes, "cat_bancos")
        _strMensajeDeError = Conector.mensaje_de_error
        Conector.Dispose()
        GC.Collect()
    End Sub

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue makes the cleanup run once, however many times Dispose is called.
        If Not Me.disposedValue Then
            If disposing Then
            End If

            ' Clears the last error text so that it is not kept after disposal.
            _strMensajeDeError = Nothing
        End If
        Me.disposedValue = True
    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#Region " IDisposable Support "

#End Region

End Class
