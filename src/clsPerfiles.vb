' Reads the cat_perfiles table and saves edits to it, giving new rows a numeric per_ID before the
' save. Each method opens its own connector from My.Settings and runs its statements. It records
' the connector's message, or the caught exception's message, in _strMensajeDeError and then
' disposes the connector.
Imports clsConectorBD

Public Class clsPerfiles
    Implements IDisposable

    Private _strMensajeDeError As String
    Public ReadOnly Property mensajeDeError As String
        Get
            Return _strMensajeDeError
        End Get
    End Property
    Public Function obtener_perfiles() As DataTable
        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim perfiles As DataTable

        perfiles = mConector.consultar_tabla("SELECT * FROM cat_perfiles")
        _strMensajeDeError = mConector.mensaje_de_error
        mConector.Dispose()
        Return perfiles
    End Function

    Public Sub actualiza_perfiles(ByVal perfiles As DataTable)
        Dim mConector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim maximo_id As String

        ' On any exception the rest of the save is skipped and mensajeDeError receives the exception
        ' message.
        Try
            maximo_id = ""
            ' The highest per_ID is read once before the loop, and new IDs are then numbered from
            ' it here rather than by the database.
            maximo_id = mConector.ejecutar_escalar("SELECT MAX(per_ID) FROM cat_perfiles")

            For Each fila As DataRow In perfiles.Rows
                ' RowState is tested first because reading a column of a Deleted DataRow throws,
                ' so only rows that are not deleted reach the per_ID test.
                If fila.RowState = DataRowState.Deleted Then
                    fila.Delete()
                Else
                    ' A row counts as new when per_ID is empty or DBNull, since DBNull's ToString
                    ' gives an empty string. For example, with a maximum of 7, two new rows get 8
                    ' and then 9. If maximo_id is not numeric text, CInt throws and the Catch
                    ' records the message.
                    If fila("per_ID").ToString() = "" Then
                        Dim valor_numerico As Integer
                        valor_numerico = CInt(maximo_id) + 1
                        maximo_id = valor_numerico.ToString
                        fila.Item("per_ID") = maximo_id
                    End If
                End If
            Next

            mConector.acutalizar_tabla(perfiles, "cat_perfiles")
            _strMensajeDeError = mConector.mensaje_de_error
        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try

        mConector.Dispose()
        GC.Collect()
    End Sub
    Private disposedValue As Boolean  ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Visual Basic agrega este código para implementar correctamente el modelo Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambiar este código. Coloque el código de limpieza en Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
