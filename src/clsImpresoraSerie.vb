Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Reads and saves the printer and series rows of a branch in table OF_IMP.
''' </summary>
Public Class clsImpresoraSerie : Implements IDisposable
#Region "Variables Estáticas"

    ''' <summary>
    ''' almacena el mensaje de error de la clase
    ''' </summary>
    ''' <remarks></remarks>
    Dim strMensajeDeError As String

#End Region

#Region "Propiedades"

    ''' <summary>
    ''' almacena el mensaje de error de la clase
    ''' </summary>
    ''' <value>objeto System.String, Solo lectura</value>
    ''' <returns>objeto System.String</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property mensajeDeError() As String
        Get
            Return Me.strMensajeDeError
        End Get
    End Property
#End Region

#Region "Métodos"
    ''' <summary>
    ''' obtiene las impresoras disponibles y su serie
    ''' </summary>
    ''' <param name="codigo_sucursal">string, codigo de sucursal</param>
    ''' <returns>objeto DataTable con los datos de las impresoras y sus series</returns>
    ''' <remarks></remarks>
    Public Function obtener_impresoras_series(ByVal codigo_sucursal As String) As DataTable
        Dim conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' Doubling quotes keeps an apostrophe in the branch code inside the SQL literal. Check
        ' mensajeDeError after the call.
        Dim dt_regreso As DataTable = conector.consultar_tabla("SELECT * FROM OF_IMP WHERE sucursal = '" & Replace(codigo_sucursal, "'", "''") & "'")
        Me.strMensajeDeError = conector.mensaje_de_error
        conector.Dispose()

        GC.Collect()
        Return dt_regreso
    End Function

    ''' <summary>
    ''' Rows with no branch get codigo_sucursal before saving. Deleted rows are skipped because
    ''' reading their fields throws DeletedRowInaccessibleException.
    ''' </summary>
    Public Sub actualiza_impresoras_series(ByVal impresoras_series As DataTable, ByVal codigo_sucursal As String)

        Dim conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        For i As Integer = 0 To impresoras_series.Rows.Count - 1
            If impresoras_series.Rows(i).RowState <> DataRowState.Deleted Then
                If impresoras_series.Rows(i).Item("sucursal").ToString = "" Then
                    impresoras_series.Rows(i).Item("sucursal") = codigo_sucursal
                End If
            End If
        Next
        conector.acutalizar_tabla(impresoras_series, "OF_IMP")
        Me.strMensajeDeError = conector.mensaje_de_error
        conector.Dispose()

        ' After saving, this instance is marked as disposed.
        Me.Dispose()
    End Sub
#End Region

    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The flag makes repeated Dispose calls do nothing after the first.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " Constructor "

    Public Sub New()
        MyBase.New()

    End Sub

#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean = False     ' Detectar llamadas redundantes

    ' IDisposable
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código.  Coloque el código de limpieza en Dispose(disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
