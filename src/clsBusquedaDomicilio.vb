''' <summary>
''' The first argument to consultarCodigoPostal selects the query: 1 by postal code, 2 states, 3
''' municipalities of a state, 4 colonias of a municipality, 5 localities, 6 colonias of a postal
''' code.
''' </summary>
Public Class clsBusquedaDomicilio
    Implements IDisposable

    ''' <summary>
    ''' Together with the next three fields, it is filled only by obtener_ubicacion and read back
    ''' through the matching read-only properties.
    ''' </summary>
    Private strPais As String
    Private strEstado As String
    Private strMunicipio As String
    Private strLocalidad As String
    ''' <summary>
    ''' Each query method sets this after its call, with either the service's own message (empty on
    ''' success) or the text of a caught exception.
    ''' </summary>
    Private strMensajeDeError As String

    ''' <summary>
    ''' One proxy is created per instance and reused by every query method, so settings made on it
    ''' carry over between calls.
    ''' </summary>
    Private _cp As New wsInternos.Servicios
    ''' <summary>
    ''' Holds the result of the most recent query; each method overwrites it before reading
    ''' dtCodigosPostales and mensajeError.
    ''' </summary>
    Private _datos As wsInternos.structCP
    ''' <summary>
    ''' Passed as the last argument of every consultarCodigoPostal call.
    ''' </summary>
    Private id_cp As String = "YOUR_CP_SERVICE_ID"

    Public ReadOnly Property pais() As String
        Get
            Return strPais
        End Get
    End Property

    Public ReadOnly Property entidadFederativa() As String
        Get
            Return strEstado
        End Get
    End Property

    Public ReadOnly Property municipio() As String
        Get
            Return strMunicipio
        End Get
    End Property

    Public ReadOnly Property localidad() As String
        Get
            Return strLocalidad
        End Get
    End Property

    Public ReadOnly Property mensajeDeError() As String
        Get
            Return strMensajeDeError
        End Get
    End Property

    ''' <summary>
    ''' After this every property returns Nothing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        strPais = Nothing
        strEstado = Nothing
        strMunicipio = Nothing
        strLocalidad = Nothing
        strMensajeDeError = Nothing
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' strMensajeDeError is not cleared first. A service exception sets it, but the previous
    ''' location values remain.
    ''' </summary>
    Public Sub obtener_ubicacion(ByVal codigo_postal As String)

        Dim drwCp As DataRow
        Dim dtbCp As DataTable
        Try

            ' Query 1 looks up by postal code alone, so the state, municipality and colonia
            ' arguments are empty.
            _datos = _cp.consultarCodigoPostal(1, codigo_postal, "", "", "", id_cp)
            dtbCp = _datos.dtCodigosPostales

            ' When the service returns no table, no field changes, not even the error message.
            If Not dtbCp Is Nothing Then
                If Not dtbCp Is Nothing Then
                    ' With no rows drwCp is Nothing. The Item call below then throws and is
                    ' caught, and the location fields are cleared.
                    drwCp = If(dtbCp.Rows.Count = 0 Or dtbCp Is Nothing, Nothing, dtbCp.Rows(0))
                Else
                    drwCp = Nothing
                End If
                ' An empty service message counts as success. The location is then read from the
                ' first row only, and the country is fixed rather than read from the row.
                If _datos.mensajeError = "" Then
                    Try
                        strMensajeDeError = _datos.mensajeError
                        strPais = "México"
                        ' A missing column makes Item throw, which the inner Catch turns into
                        ' cleared fields plus the exception text.
                        strEstado = drwCp.Item("d_estado").ToString
                        strLocalidad = drwCp.Item("d_ciudad").ToString
                        strMunicipio = drwCp.Item("D_mnpio").ToString

                    Catch ex As Exception
                        strPais = ""
                        strEstado = ""
                        strLocalidad = ""
                        strMunicipio = ""
                        strMensajeDeError = ex.Message
                    End Try
                Else
                    ' A service-reported error keeps the location fields from the previous
                    ' successful lookup.
                    strMensajeDeError = _datos.mensajeError
                End If

            End If
            drwCp = Nothing


        Catch ex As Exception
            ' Catches failures of the call itself, such as a timeout, and leaves all location
            ' fields unchanged.
            strMensajeDeError = ex.Message
        End Try
        ' Runs after both success and failure, because it sits outside the Try.
        GC.Collect()
    End Sub
    Public Sub LlenarEstado(ByVal combo As ComboBox)

        ' The typed text is captured before binding, because setting DataSource and SelectedIndex
        ' replaces it.
        Dim item As String = combo.Text
        Try

            ' 70000 ms is 70 s. The value stays on the shared proxy, so it applies to every later
            ' call from this instance.
            _cp.Timeout = 70000
            _datos = _cp.consultarCodigoPostal(2, "", "", "", "", id_cp)
            ' Because the display and value members are the same column, SelectedValue and the
            ' shown text are the same state name.
            combo.DataSource = _datos.dtCodigosPostales
            combo.DisplayMember = "d_estado"
            combo.ValueMember = "d_estado"
            If combo.Items.Count > 0 Then
                combo.SelectedIndex = 0
            End If
            ' Unlike LlenarColoniaPorCodigo, this does not check that the captured text is in the
            ' list before restoring it.
            If item <> "" Then
                combo.Text = item
            End If
            ' This is set on success too, so an empty service message clears an earlier error.
            strMensajeDeError = _datos.mensajeError
        Catch ex As Exception
            strMensajeDeError = ex.Message
        End Try
        item = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' There is no Try here, unlike obtener_ubicacion, LlenarEstado and LlenarColoniaPorCodigo, so
    ''' service errors reach the caller.
    ''' </summary>
    Public Sub LlenarMunicipio(ByVal estado As String, ByVal combo As ComboBox)

        ' Query 3 filters by state only.
        _datos = _cp.consultarCodigoPostal(3, "", estado, "", "", id_cp)
        combo.DataSource = _datos.dtCodigosPostales
        combo.DisplayMember = "D_mnpio"
        combo.ValueMember = "D_mnpio"
        ' With an empty table, no index is forced, so the combo shows no item.
        If combo.Items.Count > 0 Then
            combo.SelectedIndex = 0
        End If
        strMensajeDeError = _datos.mensajeError
        GC.Collect()
    End Sub

    Public Sub LlenarColonia(ByVal estado As String, ByVal municipio As String, ByVal combo As ComboBox)

        ' Query 4 filters by both state and municipality, and lists colonias by d_asenta.
        _datos = _cp.consultarCodigoPostal(4, "", estado, municipio, "", id_cp)
        combo.DataSource = _datos.dtCodigosPostales
        combo.DisplayMember = "d_asenta"
        combo.ValueMember = "d_asenta"
        If combo.Items.Count > 0 Then
            combo.SelectedIndex = 0
        End If
        strMensajeDeError = _datos.mensajeError
        GC.Collect()
    End Sub

    Public Sub LlenarLocalidad(ByVal estado As String, ByVal municipio As String, ByVal combo As ComboBox)

        ' This uses the same filters as query 4 but binds the d_ciudad column.
        _datos = _cp.consultarCodigoPostal(5, "", estado, municipio, "", id_cp)
        combo.DataSource = _datos.dtCodigosPostales
        combo.DisplayMember = "d_ciudad"
        combo.ValueMember = "d_ciudad"
        If combo.Items.Count > 0 Then
            combo.SelectedIndex = 0
        End If
        strMensajeDeError = _datos.mensajeError
        GC.Collect()
    End Sub
    Public Sub LlenarColoniaPorCodigo(ByVal codigo As String, ByVal combo As ComboBox)
        ' The current text is kept only when it is non-empty, so that a value the user already
        ' chose can survive the rebinding.
        Dim strCampoActual As String = ""
        If combo.Text <> "" Then
            strCampoActual = combo.Text
        End If

        Try
            _datos = _cp.consultarCodigoPostal(6, codigo, "", "", "", id_cp)
            combo.DataSource = _datos.dtCodigosPostales
            combo.DisplayMember = "d_asenta"
            combo.ValueMember = "d_asenta"
            If combo.Items.Count > 0 Then
                combo.SelectedIndex = 0
            End If
            ' FindStringExact returns -1 when no item matches. For example, if the user had
            ' "Centro" and the new list lacks it, the first colonia stays selected.
            If strCampoActual <> "" AndAlso combo.FindStringExact(strCampoActual) >= 0 Then
                combo.Text = strCampoActual
            End If
            strMensajeDeError = _datos.mensajeError
        Catch ex As Exception
            strMensajeDeError = ex.Message
        End Try
        GC.Collect()
    End Sub

End Class
