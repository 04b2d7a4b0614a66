''' <summary>
''' Keeps one row of the cfdi_constructor table and exposes it through read-only properties. That
''' row holds contract, work and estimation dates, four name/position pairs and three money amounts,
''' and links to a top_cfd record. Each database method opens its own clsConectorBD from
''' My.Settings, runs one statement, copies the connector's error text into mensajeDeError, then
''' disposes the connector and forces a garbage collection. crear_cfdi_constructor creates the
''' table, obtener_datos fills every field from the row for a given cfdi ID, and
''' obtener_ultimos_puestos refreshes only the key and the four positions from the newest row.
''' insertar_cfdi_constructor only composes INSERT text into cadenaSQL, and callers read failures
''' from mensajeDeError, where an empty string is what the read methods treat as success.
''' </summary>
Public Class clsCFDIConstructor
    Implements IDisposable

    ''' <summary>
    ''' Set by Dispose(Boolean) so the body of that method runs its guarded block only once.
    ''' </summary>
    Private _disposedValue As Boolean = False
    ''' <summary>
    ''' Shared by all methods and overwritten by each database call. The two read methods clear it
    ''' to an empty string first, crear_cfdi_constructor copies the connector's text, and
    ''' insertar_cfdi_constructor leaves it as it was.
    ''' </summary>
    Private _strMensajeDeError As String
    ''' <summary>
    ''' Only the create and insert methods store their statement here; the read methods pass their
    ''' SELECT text straight to the connector.
    ''' </summary>
    Private _strCadenaSQL As String
    ''' <summary>
    ''' Primary key ctr_ID of the row read last; both obtener_datos and obtener_ultimos_puestos
    ''' write it.
    ''' </summary>
    Private _intID As Integer
    Private _intCfdiID As Integer
    Private _strNumeroContrato As String
    Private _strNumeroObra As String
    Private _strUbicacionObra As String
    Private _strObraNombre As String
    Private _dateInicioContrato As Date
    Private _dateTerminoContrato As Date
    Private _dateInicioEstimacion As Date
    Private _dateTerminoEstimacion As Date
    Private _dateFecha As Date
    ''' <summary>
    ''' The four name/position pairs map in order to ctr_nombre1..4 and ctr_puesto1..4.
    ''' insertar_cfdi_constructor fills them, in that order, from its contratista, desarrollo,
    ''' planeacion and finanzas parameters.
    ''' </summary>
    Private _strNombre1 As String
    Private _strPuesto1 As String
    Private _strNombre2 As String
    Private _strPuesto2 As String
    Private _strNombre3 As String
    Private _strPuesto3 As String
    Private _strNombre4 As String
    Private _strPuesto4 As String
    ''' <summary>
    ''' The three amounts live in money columns and come back here implicitly converted to Double.
    ''' </summary>
    Private _dblAmortizacion As Double
    Private _dblTotalObra As Double
    Private _dblAnticipo As Double

    ''' <summary>
    ''' Returns Nothing until some method has set the field, and an empty string after a read that
    ''' succeeded.
    ''' </summary>
    ReadOnly Property mensajeDeError() As String
        Get
            mensajeDeError = _strMensajeDeError
        End Get
    End Property

    ''' <summary>
    ''' This is the only way to obtain the INSERT text composed by insertar_cfdi_constructor, since
    ''' that method stores it without returning it.
    ''' </summary>
    ReadOnly Property cadenaSQL() As String
        Get
            cadenaSQL = _strCadenaSQL
        End Get
    End Property

    ReadOnly Property ID() As Integer
        Get
            ID = _intID
        End Get
    End Property

    ReadOnly Property cfdiID() As Integer
        Get
            cfdiID = _intCfdiID
        End Get
    End Property

    ReadOnly Property numeroContrato() As String
        Get
            numeroContrato = _strNumeroContrato
        End Get
    End Property

    ReadOnly Property numeroObra() As String
        Get
            numeroObra = _strNumeroObra
        End Get
    End Property

    ReadOnly Property ubicacionObra() As String
        Get
            ubicacionObra = _strUbicacionObra
        End Get
    End Property

    ReadOnly Property obraNombre() As String
        Get
            obraNombre = _strObraNombre
        End Get
    End Property

    ReadOnly Property inicioContrato() As Date
        Get
            inicioContrato = _dateInicioContrato
        End Get
    End Property

    ReadOnly Property terminoContrato() As Date
        Get
            terminoContrato = _dateTerminoContrato
        End Get
    End Property

    ReadOnly Property inicioEstimacion() As Date
        Get
            inicioEstimacion = _dateInicioEstimacion
        End Get
    End Property

    ReadOnly Property terminoEstimacion() As Date
        Get
            terminoEstimacion = _dateTerminoEstimacion
        End Get
    End Property

    ReadOnly Property fecha() As Date
        Get
            fecha = _dateFecha
        End Get
    End Property

    ReadOnly Property Nombre1() As String
        Get
            Nombre1 = _strNombre1
        End Get
    End Property

    ReadOnly Property Puesto1() As String
        Get
            Puesto1 = _strPuesto1
        End Get
    End Property

    ReadOnly Property Nombre2() As String
        Get
            Nombre2 = _strNombre2
        End Get
    End Property

    ReadOnly Property Puesto2() As String
        Get
            Puesto2 = _strPuesto2
        End Get
    End Property

    ReadOnly Property Nombre3() As String
        Get
            Nombre3 = _strNombre3
        End Get
    End Property

    ReadOnly Property Puesto3() As String
        Get
            Puesto3 = _strPuesto3
        End Get
    End Property

    ReadOnly Property Nombre4() As String
        Get
            Nombre4 = _strNombre4
        End Get
    End Property

    ReadOnly Property Puesto4() As String
        Get
            Puesto4 = _strPuesto4
        End Get
    End Property


    ReadOnly Property amortizacion() As Double
        Get
            amortizacion = _dblAmortizacion
        End Get
    End Property

    ReadOnly Property totalObra() As Double
        Get
            totalObra = _dblTotalObra
        End Get
    End Property

    ReadOnly Property anticipo() As Double
        Get
            anticipo = _dblAnticipo
        End Get
    End Property

    ''' <summary>
    ''' Only resets the disposal flag. Every data field keeps its type default (Nothing, 0 or
    ''' Date.MinValue) until a read method fills it.
    ''' </summary>
    Public Sub New()
        _disposedValue = False
    End Sub

    Sub crear_cfdi_constructor()
        ' A new connector is built per call from the configured connection string and type, so
        ' instances never share an open connection.
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        ' Uses Jet/Access DDL: an AUTOINCREMENT primary key, memo for the long work name, text(n)
        ' for bounded strings and money for amounts. The foreign key on ctr_cfdiID references
        ' top_cfd(cfdi_ID), so that table must already exist when this runs.
        _strCadenaSQL = "CREATE TABLE cfdi_constructor(" & _
                        "ctr_ID AUTOINCREMENT CONSTRAINT ind_ctr_ID PRIMARY KEY, " & _
                        "ctr_cfdiID integer, " & _
                        "ctr_numerocontrato text(50), " & _
                        "ctr_numeroobra text(50), " & _
                        "ctr_ubicacionobra text(150), " & _
                        "ctr_obranombre memo, " & _
                        "ctr_iniciocontrato date, " & _
                        "ctr_terminocontrato date, " & _
                        "ctr_inicioestimacion date, " & _
                        "ctr_terminoestimacion date, " & _
                        "ctr_fecha date, " & _
                        "ctr_nombre1 text(150), " & _
                        "ctr_puesto1 text(150), " & _
                        "ctr_nombre2 text(150), " & _
                        "ctr_puesto2 text(150), " & _
                        "ctr_nombre3 text(150), " & _
                        "ctr_puesto3 text(150), " & _
                        "ctr_nombre4 text(150), " & _
                        "ctr_puesto4 text(150), " & _
                        "ctr_amortizacion money, " & _
                        "ctr_totalobra money, " & _
                        "ctr_anticipo money, " & _
                        "CONSTRAINT fk_ctr_cfdiID FOREIGN KEY (ctr_cfdiID) REFERENCES top_cfd(cfdi_ID));"
        datos.ejecuta_sentencia(_strCadenaSQL)
        ' The message is copied before Dispose so it outlives the connector.
        _strMensajeDeError = datos.mensaje_de_error
        datos.Dispose()
        ' Forces a full collection after the connector is released; every method in this class
        ' that touches the database ends this way.
        GC.Collect()
    End Sub

    Public Sub insertar_cfdi_constructor(ByVal strNumeroContrato As String, ByVal strNumeroObra As String, ByVal strUbicacionObra As String, _
                                         ByVal strObraNombre As String, ByVal dateInicioContrato As Date, _
                                         ByVal dateTerminoContrato As Date, ByVal dateInicioEstimacion As Date, ByVal dateTerminoEstimacion As Date, _
                                         ByVal dateFecha As Date, ByVal strContratistaNombre As String, ByVal strContratistaPuesto As String, _
                                         ByVal strSrioDesarrolloNombre As String, ByVal strSrioDesarrolloPuesto As String, ByVal strSrioPlaneacionNombre As String, _
                                         ByVal strSrioPlaneacionPuesto As String, ByVal strSrioFinanzasNombre As String, ByVal strSrioFinanzasPuesto As String, _
                                         ByVal amortizacion As Double, ByVal totalObra As Double, ByVal anticipo As Double)
        ' Each single quote in the text arguments is doubled, so Obra 'Norte' becomes Obra
        ' ''Norte'' inside its quoted literal. Dates are quoted after the implicit Date-to-String
        ' conversion of the current culture. The Doubles are appended unquoted in that culture's
        ' number format, so 1500.5 appears as 1500.5 under a dot-decimal culture. ctr_cfdiID
        ' receives the literal text @ID rather than an argument.
        _strCadenaSQL = "INSERT INTO cfdi_constructor(ctr_cfdiID, ctr_numerocontrato, ctr_numeroobra, ctr_ubicacionobra, ctr_obranombre, ctr_iniciocontrato, ctr_terminocontrato, ctr_inicioestimacion, ctr_terminoestimacion, ctr_fecha, ctr_nombre1, ctr_puesto1, ctr_nombre2, ctr_puesto2, ctr_nombre3, ctr_puesto3, ctr_nombre4, ctr_puesto4, ctr_amortizacion, ctr_totalobra, ctr_anticipo) values (@ID, '" & _
                       Replace(strNumeroContrato, "'", "''") & "', '" & _
                       Replace(strNumeroObra, "'", "''") & "', '" & _
                       Replace(strUbicacionObra, "'", "''") & "', '" & _
                       Replace(strObraNombre, "'", "''") & "', '" & _
                       dateInicioContrato & "', '" & _
                       dateTerminoContrato & "', '" & _
                       dateInicioEstimacion & "', '" & _
                       dateTerminoEstimacion & "', '" & _
                       dateFecha & "', '" & _
                       Replace(strContratistaNombre, "'", "''") & "', '" & _
                       Replace(strContratistaPuesto, "'", "''") & "', '" & _
                       Replace(strSrioDesarrolloNombre, "'", "''") & "', '" & _
                       Replace(strSrioDesarrolloPuesto, "'", "''") & "', '" & _
                       Replace(strSrioPlaneacionNombre, "'", "''") & "', '" & _
                       Replace(strSrioPlaneacionPuesto, "'", "''") & "', '" & _
                       Replace(strSrioFinanzasNombre, "'", "''") & "', '" & _
                       Replace(strSrioFinanzasPuesto, "'", "''") & "', " & _
                       amortizacion & ", " & _
                       totalObra & ", " & _
                       anticipo & ");"
    End Sub

    ''' <summary>
    ''' Loads every field from the row whose ctr_cfdiID equals the argument; the integer is
    ''' concatenated directly into the WHERE clause.
    ''' </summary>
    Public Sub obtener_datos(ByVal intCfdiID As Integer)
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim fila As DataRow

        ' Cleared first so that an error left by an earlier call is not mistaken for one from this
        ' call.
        _strMensajeDeError = ""

        fila = datos.obtener_renglon("SELECT * FROM cfdi_constructor WHERE ctr_cfdiID = " & intCfdiID)

        ' Fields are assigned only when the connector reports no error, so a failed query leaves
        ' the previous values in place.
        If datos.mensaje_de_error = "" Then
            Try
                ' Each assignment converts implicitly, and a DBNull column or a Nothing row
                ' throws. Because the assignments run in order, fields before the failing column
                ' already hold the new row while later ones keep old values.
                _intID = fila("ctr_ID")
                _intCfdiID = fila("ctr_cfdiID")
                _strNumeroContrato = fila("ctr_numerocontrato")
                _strNumeroObra = fila("ctr_numeroobra")
                _strUbicacionObra = fila("ctr_ubicacionobra")
                _strObraNombre = fila("ctr_obranombre")
                _dateInicioContrato = fila("ctr_iniciocontrato")
                _dateTerminoContrato = fila("ctr_terminocontrato")
                _dateInicioEstimacion = fila("ctr_inicioestimacion")
                _dateTerminoEstimacion = fila("ctr_terminoestimacion")
                _dateFecha = fila("ctr_fecha")
                _strNombre1 = fila("ctr_nombre1")
                _strPuesto1 = fila("ctr_puesto1")
                _strNombre2 = fila("ctr_nombre2")
                _strPuesto2 = fila("ctr_puesto2")
                _strNombre3 = fila("ctr_nombre3")
                _strPuesto3 = fila("ctr_puesto3")
                _strNombre4 = fila("ctr_nombre4")
                _strPuesto4 = fila("ctr_puesto4")
                _dblAmortizacion = fila("ctr_amortizacion")
                _dblTotalObra = fila("ctr_totalObra")
                _dblAnticipo = fila("ctr_anticipo")

            Catch ex As Exception
                ' Conversion failures end up in mensajeDeError instead of propagating to the
                ' caller.
                _strMensajeDeError = ex.Message
            End Try
        Else
            _strMensajeDeError = datos.mensaje_de_error
        End If
        datos.Dispose()
        fila = Nothing
        GC.Collect()
    End Sub

#Region "obtener datos de la tabla extremo"

    ''' <summary>
    ''' Refreshes only the key and the four positions from the row with the largest ctr_ID. Names,
    ''' dates and amounts keep whatever an earlier obtener_datos stored, so the properties can then
    ''' mix two rows.
    ''' </summary>
    Public Sub obtener_ultimos_puestos()
        Dim datos As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim fila As DataRow

        _strMensajeDeError = ""

        ' TOP 1 with ORDER BY ctr_ID Desc picks the highest key, which with an AUTOINCREMENT key
        ' is the row inserted last.
        fila = datos.obtener_renglon("SELECT TOP 1 ctr_ID, ctr_puesto1, ctr_puesto2, ctr_puesto3, ctr_puesto4 FROM cfdi_constructor ORDER BY ctr_ID Desc ")

        If datos.mensaje_de_error = "" Then
            Try
                _intID = fila("ctr_ID")
                _strPuesto1 = fila("ctr_puesto1")
                _strPuesto2 = fila("ctr_puesto2")
                _strPuesto3 = fila("ctr_puesto3")
                _strPuesto4 = fila("ctr_puesto4")
            Catch ex As Exception
                _strMensajeDeError = ex.Message
            End Try
        Else
            _strMensajeDeError = datos.mensaje_de_error
        End If
        datos.Dispose()
        fila = Nothing
        GC.Collect()
    End Sub

#End Region

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' No resources are held, so nothing is released here; the method only marks the instance
        ' disposed, and a repeat call changes nothing.
        If Not Me._disposedValue Then
            If disposing Then
            End If
        End If
        Me._disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Visual Basic agregó este código para implementar correctamente el modelo Eliminable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Ponga el código de limpieza en el método Dispose(ByVa disposing As Boolean).
        Dispose(True)
        ' Runs Dispose(True) first, then suppresses finalization for this instance.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
