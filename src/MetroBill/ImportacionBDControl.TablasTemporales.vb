Option Strict Off
Option Explicit On
Imports RVCFDI.CFDI.cCFDI
Imports MetroBill.ControlesUsuario
Imports System.Xml.Serialization
Imports System.Math
Namespace MetroBill
Partial Public Class ImportacionBDControl
    Inherits System.Windows.Forms.UserControl

#Region "Declaracion de Variables"
   
#End Region
#Region "Funciones y Metodos"
    ''' <summary>
    ''' Metodo que nos devuelve el ID de la unidad de MEdida
    ''' dndo la descripcion de esta misma
    ''' </summary>
    ''' <param name="descripcion">Descripcion de la unidad a buscar</param>
    ''' <returns>ID de la unidad Seleccionada</returns>
    Public Function ObtenerUnidadID(ByVal descripcion As String) As Integer
        ' 0 is the result for a missing description, a lookup made before the tables are loaded,
        ' or any other failure.
        Dim intUnidadId As Integer = 0
        Try

            ' Quotes are doubled because the Select filter wraps the value in single quotes, so
            ' "O'Neil" becomes 'O''Neil' and the text is matched as a literal.
            Dim drwFila() As DataRow = _dtbunidadMedida.Select("um_descripcion='" & Replace(descripcion, "'", "''") & "'")
            ' The first column of the first matching row is taken as the ID. With no match,
            ' drwFila is empty and indexing it throws, so the catch leaves the result at 0.
            intUnidadId = drwFila(0).ItemArray(0)
        Catch ex As Exception
            ' A failed lookup is reported only through this message, and the caller just sees 0 as
            ' the ID.
            _strMensajeDeError = ex.Message
        End Try

        Return intUnidadId
    End Function
    ''' <summary>
    ''' Metodo que nos devuelve el ID del metodo de pago 
    ''' dando la descripcion de este mismo
    ''' </summary>
    ''' <param name="descripcion">Descripcion del metodo de pago a buscar</param>
    ''' <returns>Id del metodo de pago Seleciconado</returns>
    Public Function ObtenerMetodoPagoID(ByVal descripcion As String) As Integer
        ' An Integer with no initializer starts at 0, so a failed lookup returns 0 as in the other
        ' methods.
        Dim intmetodoPagoId As Integer
        Dim drwFila() As DataRow
        Try
            drwFila = _dtbmetodoPago.Select("met_descripcion='" & Replace(descripcion, "'", "''") & "'")
            intmetodoPagoId = drwFila(0).ItemArray(0)
        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try

        Return intmetodoPagoId
    End Function
    ''' <summary>
    ''' Metodo que nos devuelve el ID de la condicion de pago 
    ''' dando la descripcion de esta misma
    ''' </summary>
    ''' <param name="descripcion">Descripcion de la condicion de pago a buscar</param>
    ''' <returns>ID de la condicion de pago Seleccionada</returns>
    Public Function ObtenercondicionPago(ByVal descripcion As String) As Integer
        Dim intCondicionPagoId As Integer
        Dim drwFila() As DataRow
        Try
            drwFila = _dtbcondicionesPago.Select("cond_descripcion='" & Replace(descripcion, "'", "''") & "'")
            If drwFila(0).ItemArray(0).ToString = descripcion Then
                intCondicionPagoId = drwFila(0).ItemArray(0)
            Else
                intCondicionPagoId = drwFila(0).ItemArray(0)
            End If
        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try

        Return intCondicionPagoId
    End Function

    '''<summary>
    ''' Metodo que nos devuelve el ID del tipo de comprobante 
    ''' dando la descripcion de este mismo
    ''' </summary>
    ''' <param name="descripcion">Descripcion del tipo de comprobante a buscar</param>
    ''' <returns>ID del tipo de comprobante Seleccionado</returns>
    Public Function ObtenertipoComprobanteID(ByVal descripcion As String) As Integer
        Dim intDocumentoID As Integer = 0
        Try

            Dim drwFila() As DataRow = _dtbtipoComprbante.Select("tpc_descripcion='" & Replace(descripcion, "'", "''") & "'")
            intDocumentoID = drwFila(0).ItemArray(0)
        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try

        Return intDocumentoID
    End Function

    ''' <summary>
    ''' Metodo que nos devuelve el ID del tipo de persona
    ''' </summary>
    ''' <param name="Tipo">Descripcion del tipo de persona a Buscar</param>
    ''' <returns>ID del tipo de persona que se Selecciono</returns>
    Public Function ObtenerTipoPersonaID(ByVal Tipo As String) As Integer
        Dim intVId As Integer = 0
        Try

            Dim drwFila() As DataRow = _dtbTipoPersona.Select("per_descripcion='" & Replace(Tipo, "'", "''") & "'")
            intVId = drwFila(0).ItemArray(0)
        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try

        Return intVId
    End Function
    ''' <summary>
    ''' Obtiene el ID del banco generico
    ''' </summary>
    Public Function ObtenerbancoID() As Integer
        Dim intbancoId As Integer = 0

        Try


            ' This lookup uses a fixed name instead of a parameter. It returns 0 if no bank row
            ' carries that name.
            Dim drwFila() As DataRow = _dtbBancos.Select("ban_nombre='GENERICO'")
            intbancoId = drwFila(0).ItemArray(0)
        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try

        Return intbancoId
    End Function
    ''' <summary>
    ''' Metodo que cargar las tablas Temporales de los catalogos que se usaran para hacer las seleccion 
    ''' de datos (empresas, monedas, clasificaciones, unidades de medida, metodos de pago,
    ''' tipos de producto, tipos de persona, condiciones de pago, tipos de comprobante y bancos)
    ''' </summary>
    Public Sub CargarTablasTemporales()

        ' This must run before any Obtener method, because the lookups read only these tables and
        ' never query the database.
        Dim Conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Try

        _dtbEmpresa = Conector.consultar_tabla("Select * From cat_empresas")
        _dtbmoneda = Conector.consultar_tabla("Select * From cat_monedas")
        _dtbClasificacion = Conector.consultar_tabla("Select * From cat_clasificacion")

        _dtbunidadMedida = Conector.consultar_tabla("Select * from cat_unidadmedida")
        _dtbmetodoPago = Conector.consultar_tabla("Select * From cat_metodopago")
        _dtbTipoProducto = Conector.consultar_tabla("Select * From cat_tipoproductos")
        _dtbTipoPersona = Conector.consultar_tabla("Select * From cat_tipopersona")
        _dtbcondicionesPago = Conector.consultar_tabla("Select * From cat_condicionespago")
        _dtbtipoComprbante = Conector.consultar_tabla("SELECT * FROM cat_tipocomprobante")

        _dtbBancos = Conector.consultar_tabla("Select * From cat_bancos")


        Finally
        ' This line runs whether or not the queries above throw.
        Conector.Dispose()
        End Try
        GC.Collect()
    End Sub

#End Region
End Class

End Namespace
