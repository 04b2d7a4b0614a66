' Reads and writes the department catalogue table cat_departamentos through clsConectorBD,
' following the same pattern as the bank class. Each method creates a connector from the
' connection settings, runs one query or update and disposes the connector. obtener_departamentos
' and actualiza_departamentos save the connector's error text for the mensajeDeError property.
' colocar_departamento does not save it, so after that call the property still shows the previous
' call's result.
Imports clsConectorBD

Public Class clsDepartamentos

    Implements IDisposable

    Private _strMensajeDeError As String

    Public Function obtener_departamentos() As DataTable

        Dim obj_Tabla_Departamento As DataTable
        Dim Conector As clsConectorBD.clsConectorBD

        Conector = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        obj_Tabla_Departamento = Conector.consultar_tabla("SELECT * FROM cat_departamentos")
        _strMensajeDeError = Conector.mensaje_de_error
        Conector.Dispose()
        Return obj_Tabla_Departamento
    End Function

    Public Sub actualiza_departamentos(ByVal tipo_regimenes As DataTable)

        Dim Conector As clsConectorBD.clsConectorBD

        Conector = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' The DataTable's changes are written back to cat_departamentos, even though the parameter
        ' is named tipo_regimenes.
        Conector.acutalizar_tabla(tipo_regimenes, "cat_departamentos")
        _strMensajeDeError = Conector.mensaje_de_error
        Conector.Dispose()
        GC.Collect()
    End Sub

    Public Sub colocar_departamento(ByRef departamentos As DevComponents.DotNetBar.Controls.ComboBoxEx)
        Dim Conector As clsConectorBD.clsConectorBD
        Conector = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' No error check here: the combo's display and value columns are set even when the query
        ' fails, and mensajeDeError is left unchanged.
        departamentos.DataSource = Conector.consultar_tabla("SELECT * FROM cat_departamentos")
        departamentos.DisplayMember = "dep_descripcion"
        departamentos.ValueMember = "dep_ID"
        Conector.Dispose()
        GC.Collect()
    End Sub

    Public ReadOnly Property mensajeDeError() As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Nothing is released here; disposal only sets disposedValue.
        If Not Me.disposedValue Then
            If disposing Then
            End If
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
