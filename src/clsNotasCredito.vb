' Queries SE1010, in a database chosen per branch, for a customer's rows of type NCC that still
' carry a positive balance. obtener_notas_conector first asks clsConector for that branch's
' connection string and type. It then builds a connector from them, runs one query and copies the
' connector's error text into _strMensajeDeError.
Imports clsConectorBD

Public Class clsNotasCredito
    Implements IDisposable

    Private disposedValue As Boolean = False        ' Para detectar llamadas redundantes
    Private _strMensajeDeError As String
    Public ReadOnly Property mensajeDeError As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

            ' Dispose also clears the stored error text.
            _strMensajeDeError = Nothing
        End If
        Me.disposedValue = True
    End Sub

    Public Function obtener_notas_conector(ByVal sucursal As String, ByVal cliente As String) As DataTable
        Dim conector As clsConectorBD.clsConectorBD
        Dim clnConfiguracionConector As New clsConector
        Dim dtFacturas As New DataTable

        clnConfiguracionConector.obtener_datos(sucursal)
        ' When obtener_datos reports error text, no query runs, _strMensajeDeError keeps its
        ' earlier value, and the empty DataTable created above is returned.
        If clnConfiguracionConector.mensajeDeError = "" Then
            If clnConfiguracionConector.cadenaDeConexion <> "" Then

                conector = New clsConectorBD.clsConectorBD(clnConfiguracionConector.cadenaDeConexion, clnConfiguracionConector.tipoConexion)
                ' Single quotes in cliente are doubled so the value stays inside the literal; for
                ' example, AB'C becomes 'AB''C'. Rows are kept only when D_E_L_E_T_ is not '*',
                ' E1_TIPO is NCC, E1_SALDO is above 0 and E1_STATUS is A, and the highest
                ' R_E_C_N_O_ comes first.
                dtFacturas = conector.consultar_tabla("SELECT E1_FILIAL Sucursal, E1_PREFIXO Serie, E1_NUM Nota, E1_SALDO Saldo, SE1010.R_E_C_N_O_ ID FROM SE1010 WHERE SE1010.D_E_L_E_T_ <> '*' AND E1_CLIENTE = '" & Replace(cliente, "'", "''") & "' AND E1_TIPO = 'NCC' AND E1_SALDO > 0 AND E1_STATUS = 'A' ORDER BY SE1010.R_E_C_N_O_ DESC ")
                _strMensajeDeError = conector.mensaje_de_error
                conector.Dispose()

            Else
                _strMensajeDeError = "No ha configurado la cadena de conexión"
            End If
        End If

        obtener_notas_conector = dtFacturas
        clnConfiguracionConector.Dispose()
        dtFacturas.Dispose()

        GC.Collect()
    End Function

#Region " IDisposable Support "
    ' Visual Basic agrega este código para implementar correctamente el modelo Disposable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Coloque el código de limpieza en el método Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
