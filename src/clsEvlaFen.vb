' Manages CFDI electronic invoices against the application database, the stamping and query web
' services and the SAT status service. A new comprobante is built by queuing SQL in
' _colSentencias: the header goes first through agrega_encabezado, then concepts, taxes, charges
' and carta porte rows. guardar_comprobante runs that queue as one transaction with the XML
' inserted. timbrar_comprobante writes the XML, saves it, looks for an earlier stamp of the same
' series and folio and, if there is none, stamps it and stores the UUID. exportar_pdf, imprimir
' and enviar_comprobante read the stored XML back and render it through GeneraPDF, Crystal reports
' or the remote PDF service, after obtener_factura adds the data kept only in the database; the
' cancellation and acuse methods sign, send and document cancellations. Failures are reported in
' _strMensajeDeError (MensajeDeError) rather than thrown, and many steps run only while it is
' empty.
#Region "Imports 's "

Imports System.Text.RegularExpressions
Imports System.Text
Imports clsConectorBD
Imports RVCFDI
Imports TimbradoRV

#End Region

''' <summary>
''' guardar_comprobante does not empty _colSentencias, so statements queued on one instance build up
''' across calls, and Dispose is what releases the queue and the data tables.
''' </summary>
Public Class clsEvlaFen : Implements IDisposable

#Region "Variables"

    Private _estaLleno As Boolean
    ''' <summary>
    ''' Holds the OF_FOLIO, OF_EMPRESA, OF_RECEPTOR and OF_REGIMEN tables read by the properties,
    ''' obtener_datos_envio_correo and obtener_regimen_fiscal. Every reader except
    ''' obtener_regimen_fiscal takes row 0, so the dataset must be loaded with at least one row in
    ''' each table those members touch.
    ''' </summary>
    Private _dtsComprobante As DataSet
    ''' <summary>
    ''' Shared error channel. Some methods clear it on success, but others only assign it on
    ''' failure, and several later steps test it before going on. A caller that tests it therefore
    ''' sees whatever an earlier call left, unless that call cleared it.
    ''' </summary>
    Private _strMensajeDeError As String
    Private _strXML As String
    Private _strCadenaOriginal As String
    Private _colSentencias As New ArrayList
    ''' <summary>
    ''' Company ID as text, concatenated unquoted into the folio queries. The parameterless
    ''' constructor leaves it Nothing, and in VB Nothing &lt;&gt; "" is False, so
    ''' obtener_numero_factura then reports that no branch was assigned.
    ''' </summary>
    Private _strSucursal As String
    ''' <summary>
    ''' The series and next folio worked out by obtener_numero_factura are left in this field and
    ''' the next one, and exposed by SerieOriginal and FacturaOriginal.
    ''' </summary>
    Private _strSerieOriginal As String
    Private _strFacturaOriginal As String
    Private _strCliente As String
    ''' <summary>
    ''' Tax accumulator keyed by name, rate and type. Only the parameterless constructor creates its
    ''' columns.
    ''' </summary>
    Private _dtbImpuestos As DataTable
    Private _strTipo As String
    Private _strVendedor As String
    ''' <summary>
    ''' HTML block put in place of [PUBLICIDAD] in the e-mail body only when My.Settings.TipoVersion
    ''' is 1.
    ''' </summary>
    Private _publicad As String = "<A href=""http://www.proveedor.example"" class=""auto-style2""><span class=""auto-style3"">La Mejor Solución de Facturación Electrónica de Escritorio.</span></A>"
    ''' <summary>
    ''' Local XML file that both borrar methods delete before running their transaction; the delete
    ''' is skipped while the field is Nothing.
    ''' </summary>
    Private _strRutaArchivoXML As String
    ''' <summary>
    ''' Guard for Dispose(Boolean), so the cleanup body runs only on the first call.
    ''' </summary>
    Private _estaLiberandoMemoria As Boolean = False
    Private _tieneIEDU As Boolean = False
    ''' <summary>
    ''' Construction-contract helper. agrega_encabezado appends its cadenaSQL right after the header
    ''' and identity query, and obtener_factura loads it by cfdi_ID for classification 8 to pass the
    ''' contract fields to the PDF.
    ''' </summary>
    Public _objConstructor As New clsCFDIConstructor

#End Region

#Region "Enumeraciones"

    ''' <summary>
    ''' Values are stored in cfdi_clasificacionID and joined to cat_clasificacion.clas_ID.
    ''' obtener_factura branches on 5 (carta_porte) and 8 (contrato_contructor) to add complement
    ''' data.
    ''' </summary>
    Enum clasificacion_comprobante
        factura = 1
        nota_de_credito = 2
        nota_de_debito = 3
        recibo_de_honorarios = 4
        carta_porte = 5
        recibo_de_arrendamiento = 6
        recibo_de_nomina = 7
        contrato_contructor = 8
    End Enum
    ''' <summary>
    ''' Older names of agrega_encabezado's metododepagoID and tipocomprobanteID values (ID 1).
    ''' </summary>
    Enum lugar_expedicion
        matriz = 1
    End Enum
    Enum tipo_transaccion
        venta = 1
    End Enum
    ''' <summary>
    ''' Set by obtener_factura from the stored comprobante and used there to pick the report
    ''' template, so it keeps the classification of the last comprobante this instance rendered.
    ''' </summary>
    Public _clasificacionID As Integer
#End Region

#Region "Propiedades"

    ''' <summary>
    ''' Check this after each call, since failures are reported here rather than thrown.
    ''' </summary>
    Public ReadOnly Property MensajeDeError() As String
        Get
            Return _strMensajeDeError
        End Get
    End Property

    ''' <summary>
    ''' Hands out the accumulator table itself, not a copy, so callers see later additions and can
    ''' change its rows.
    ''' </summary>
    Public ReadOnly Property _dtImpuestos() As DataTable
        Get
            Return _dtbImpuestos
        End Get
    End Property

    ''' <summary>
    ''' Throws if _dtsComprobante is Nothing or OF_FOLIO has no row; a DBNull value comes back as an
    ''' empty string through ToString. Sello and MetodoDePago follow the same rule.
    ''' </summary>
    Public ReadOnly Property Fecha() As String
        Get
            Return _dtsComprobante.Tables("OF_FOLIO").Rows(0).Item("fechaImpresion").ToString
        End Get
    End Property

    Public ReadOnly Property Sello() As String
        Get
            Return _dtsComprobante.Tables("OF_FOLIO").Rows(0).Item("selloDigital").ToString
        End Get
    End Property

    Public ReadOnly Property MetodoDePago() As String
        Get
            Return _dtsComprobante.Tables("OF_FOLIO").Rows(0).Item("metodoDePago").ToString
        End Get
    End Property

    Public ReadOnly Property CadenaXML() As String
        Get
            Return _strXML
        End Get
    End Property

    Public ReadOnly Property SerieOriginal() As String
        Get
            Return _strSerieOriginal
        End Get
    End Property

    Public ReadOnly Property FacturaOriginal() As String
        Get
            Return _strFacturaOriginal
        End Get
    End Property

    ''' <summary>
    ''' Same row-0 rule against OF_EMPRESA. CarpetaXML reads its folder from the same row.
    ''' </summary>
    Public ReadOnly Property CarpetaPDF() As String
        Get
            Return _dtsComprobante.Tables("OF_EMPRESA").Rows(0).Item("carpetaPDF").ToString
        End Get
    End Property

    Public ReadOnly Property CarpetaXML() As String
        Get
            Return _dtsComprobante.Tables("OF_EMPRESA").Rows(0).Item("carpetaXML").ToString
        End Get
    End Property

    ''' <summary>
    ''' Returns the live dataset; Dispose disposes it, so a reference held past Dispose points to a
    ''' disposed object.
    ''' </summary>
    Public ReadOnly Property Comprobante() As DataSet
        Get
            Return _dtsComprobante
        End Get
    End Property

#End Region

#Region "Funciones"

#Region "Funciones sin tocar"

    ''' <summary>
    ''' Looks up the printer for a series in OF_IMP, with the series quote-doubled before it is
    ''' embedded. Whatever error text the connector reports replaces _strMensajeDeError.
    ''' </summary>
    Function obtener_impresora_laser(ByVal serie_original As String) As String
        Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim impresora As String
        impresora = conBD.ejecutar_escalar("SELECT impresora FROM OF_IMP WHERE serie = '" & Replace(serie_original, "'", "''") & "'")
        _strMensajeDeError = conBD.mensaje_de_error
        conBD.Dispose()
        GC.Collect()
        Return impresora
    End Function

    ''' <summary>
    ''' Same lookup as obtener_impresora_laser, but against OF_IMPRESORAS; obtener_impresora_ticket
    ''' runs the identical query.
    ''' </summary>
    Function obtener_impresora_ticket_2(ByVal serie_original As String) As String
        Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim impresora As String
        impresora = conBD.ejecutar_escalar("SELECT impresora FROM OF_IMPRESORAS WHERE serie = '" & Replace(serie_original, "'", "''") & "'")
        _strMensajeDeError = conBD.mensaje_de_error
        conBD.Dispose()
        GC.Collect()
        Return impresora
    End Function

    ''' <summary>
    ''' Spells an amount in upper-case Spanish words and appends the cents as NN/100 with a tail
    ''' chosen by tipo_de_moneda: 1 pesos M.N., 2 US dollars, 3 euros; any other value returns the
    ''' bare words with no cents or parentheses. Only four three-digit groups are read, so digits
    ''' above the fourth group from the right are ignored.
    ''' </summary>
    Function Letras2(ByVal importe_en_double As Double, ByVal tipo_de_moneda As Integer) As String
        Dim strImporte, strCadena As String
        Dim intCentena, intDecena, intSDecena, intDigitoDecena, intPart As Integer

        Dim Unidades(30) As String
        Dim Decenas(9) As String
        Dim Decenas2 As String
        Dim Centenas(9) As String
        Dim Periodos(4) As String
        Dim Partes(4) As Double

        ' Indexed by value + 1, so Unidades(n + 1) spells n for 0 to 29. Index 1 (zero) is empty,
        ' so a group such as 200 adds no units word.
        Unidades(1) = ""         'Numeros del 0 al 30
        Unidades(2) = "UN"
        Unidades(3) = "DOS"
        Unidades(4) = "TRES"
        Unidades(5) = "CUATRO"
        Unidades(6) = "CINCO"
        Unidades(7) = "SEIS"
        Unidades(8) = "SIETE"
        Unidades(9) = "OCHO"
        Unidades(10) = "NUEVE"
        Unidades(11) = "DIEZ"
        Unidades(12) = "ONCE"
        Unidades(13) = "DOCE"
        Unidades(14) = "TRECE"
        Unidades(15) = "CATORCE"
        Unidades(16) = "QUINCE"
        Unidades(17) = "DIECISEIS"
        Unidades(18) = "DIECISIETE"
        Unidades(19) = "DIECIOCHO"
        Unidades(20) = "DIECINUEVE"
        Unidades(21) = "VEINTE"
        Unidades(22) = "VEINTIUN"
        Unidades(23) = "VEINTIDOS"
        Unidades(24) = "VEINTITRES"
        Unidades(25) = "VEINTICUATRO"
        Unidades(26) = "VEINTICINCO"
        Unidades(27) = "VEINTISEIS"
        Unidades(28) = "VEINTISIETE"
        Unidades(29) = "VEINTIOCHO"
        Unidades(30) = "VEINTINUEVE"

        ' Only the tens from 30 to 90 are read here; values below 30 come from Unidades, which is
        ' why entries 1 and 2 are blanks.
        Decenas(1) = " "         'Decenas
        Decenas(2) = " "
        Decenas(3) = "TREINTA"
        Decenas(4) = "CUARENTA"
        Decenas(5) = "CINCUENTA"
        Decenas(6) = "SESENTA"
        Decenas(7) = "SETENTA"
        Decenas(8) = "OCHENTA"
        Decenas(9) = "NOVENTA"

        ' Centenas(1) is CIEN; the loop appends TO when tens or units follow, giving CIENTO.
        Centenas(1) = "CIEN"      'Centenas
        Centenas(2) = "DOSCIENTOS"
        Centenas(3) = "TRESCIENTOS"
        Centenas(4) = "CUATROCIENTOS"
        Centenas(5) = "QUINIENTOS"
        Centenas(6) = "SEISCIENTOS"
        Centenas(7) = "SETECIENTOS"
        Centenas(8) = "OCHOCIENTOS"
        Centenas(9) = "NOVECIENTOS"

        ' Suffix for each group, highest first: group 1 is thousands of millions, group 2 millions
        ' (made plural below), group 3 thousands and group 4 units.
        Periodos(1) = " MIL "
        Periodos(2) = " MILLON"
        Periodos(3) = " MIL "
        Periodos(4) = ""

        ' Cents are the two characters after the '.' of the amount formatted to two decimals, so
        ' 1234.56 gives 56 and the later Format prints it as 56/100.
        strImporte = Format(importe_en_double, "########0.00")
        strImporte = strImporte.Substring(strImporte.IndexOf(".") + 1, 2) 'Regresa centavos

        intPart = Val(strImporte)

        strCadena = ""
        ' Peels three-digit groups off from the right. For 1234.56 the first pass leaves 234.56 in
        ' Partes(4) and 1 in remaining, the next pass puts 1 in Partes(3), and Partes(1) and
        ' Partes(2) stay 0. The fraction stays in the lowest group and is dropped by Int below.
        Dim remaining As Double = importe_en_double

        ' Zero is caught twice. 'Cero' is set here but overwritten by 'CERO' in the Else below, so
        ' zero spells CERO.
        If (remaining = 0) Then
            strCadena = "Cero"
        End If

        If importe_en_double <> 0 Then
            For i As Integer = 4 To 1 Step -1
                Partes(i) = remaining - (Int((remaining / 1000)) * 1000)
                remaining = (remaining - Partes(i)) / 1000
            Next

            ' Walks the groups from highest to lowest, and empty groups add nothing. For
            ' 1,000,005, Partes(2) is 1 and Partes(4) is 5, giving UN MILLON CINCO with nothing
            ' for the empty thousands.
            For i As Integer = 1 To 4
                If Partes(i) > 0 Then
                    intCentena = Int(Partes(i) / 100)
                    intDecena = Int(Partes(i) - (intCentena * 100))
                    intSDecena = Int(intDecena - (Int(intDecena / 10) * 10))
                    intDigitoDecena = Int(intDecena / 10)
                    If intCentena > 0 Then
                        strCadena = strCadena & Centenas(intCentena)
                        ' CIEN becomes CIENTO only when tens or units follow: 100 stays CIEN, and
                        ' 101 becomes CIENTO UNO.
                        If intCentena = 1 And intDecena > 0 Then strCadena = strCadena & "TO"
                        strCadena = strCadena & " "
                    End If
                    ' Values 0 to 29 come straight from Unidades. From 30 up the tens word is
                    ' joined to the unit with Y, so 34 gives TREINTA Y CUATRO, and 30 gives
                    ' TREINTA alone because its unit digit is 0.
                    If intDecena < 30 Then
                        strCadena = strCadena & Unidades(intDecena + 1)
                    Else
                        strCadena = strCadena & Decenas(intDigitoDecena)
                        If intSDecena > 0 Then strCadena = strCadena & " Y " & Unidades(intSDecena + 1)
                    End If
                    ' Only the last group turns UN into UNO (1, 21, 31 and so on); 11 is skipped
                    ' by the tens test. Higher groups keep UN, giving UN MIL or VEINTIUN MIL.
                    If i = 4 And intSDecena = 1 And intDigitoDecena <> 1 Then strCadena = strCadena & "O"
                    strCadena = strCadena & Periodos(i)
                    ' The millions group gets ES after MILLON unless it is exactly 1, so 2,000,000
                    ' spells DOS MILLONES and 1,000,000 spells UN MILLON.
                    If i = 2 Then
                        'quitar el apostrofe en el ES de millones
                        If Partes(2) = 1 Then 'si es millon solo un 0
                            strCadena = strCadena & " " 'espacio despues del millon
                        Else
                            strCadena = strCadena & "ES "
                        End If
                    End If
                End If
            Next
        Else
            strCadena = "CERO"
        End If

        ' With tipo_de_moneda 1 and 1234.56 the result is (UN MIL DOSCIENTOS TREINTA Y CUATRO
        ' PESOS 56/100 M.N.).
        Dim deci As String = Format(intPart, "00")
        Select Case tipo_de_moneda
            Case 2
                Return "(" & strCadena & " DOLARES AMERICANOS " & deci & "/100 USD.)"
            Case 1
                Return "(" & strCadena & " PESOS " & deci & "/100 M.N.)"
            Case 3
                Return "(" & strCadena & " EUROS " & deci & "/100 EUROS.)"
            Case Else
                Return strCadena
        End Select
    End Function

#End Region

    ''' <summary>
    ''' Works out the next folio for a series of the current branch and leaves it in
    ''' _strFacturaOriginal, with a series in _strSerieOriginal; errors go to _strMensajeDeError.
    ''' _strSucursal must be set first, through the constructor or the three-argument overload.
    ''' </summary>
    Public Overloads Sub obtener_numero_factura(ByVal serie As String, ByVal tipo As Integer)
        Dim strNumFact As String
        Dim conBD As clsConectorBD.clsConectorBD
        Dim funciones As clsFunciones

        If _strSucursal <> "" Then
            conBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            funciones = New clsFunciones
            Dim numero_maximo_de_factura As String
            ' For an empty series the clause below matches a NULL or empty ser_serie, so the
            ' series' starting folio can still be found.
            Dim series As String = "= '" & Replace(serie, "'", "''") & "'"
            Dim seriesSiguiente As String
            Dim numero_factura_importada As String

            If serie = "" Then series = "is null or ser_serie = ''"

            ' Default series. Under TipoDesarrollo 1 it is replaced by the user's series from
            ' cat_usuarios with F changed to Y, unless that value is Z001, blank or the literal
            ' 'vacio'.
            _strSerieOriginal = "Z000"

            If My.Settings.TipoDesarrollo = 1 Then
                seriesSiguiente = conBD.ejecutar_escalar("SELECT serie FROM cat_usuarios WHERE usuario = '" & Replace(My.Settings.UsuarioCD, "'", "''") & "'")
                If seriesSiguiente <> "Z001" And seriesSiguiente.Trim <> "" And seriesSiguiente.Trim <> "vacio" Then
                    _strSerieOriginal = seriesSiguiente.Replace("F", "Y")
                End If
            End If

            ' SQL MAX gives the first candidate. When there are no stored folios it is empty, and
            ' the series' starting folio minus one is used instead, or 0 when the series has none.
            ' The +1 below then makes the first folio equal the starting folio, or 1.
            numero_maximo_de_factura = conBD.ejecutar_escalar("SELECT MAX(cfdi_folio) FROM top_cfd WHERE cfdi_empresaID = " & _strSucursal & " AND cfdi_serie ='" & Replace(serie, "'", "''") & "'")
            _strFacturaOriginal = numero_maximo_de_factura
            If conBD.mensaje_de_error = "" Then
                'Si el número máximo de factura es nada se toma el folio inicial de la serie
                If _strFacturaOriginal = "" Then
                    numero_factura_importada = conBD.ejecutar_escalar("SELECT ser_iniciofolio FROM cat_series WHERE ser_empresaID = " & _strSucursal & " AND ser_serie " & series)
                    If numero_factura_importada.Trim <> "" Then
                        _strFacturaOriginal = (CInt(numero_factura_importada) - 1).ToString
                    Else
                        _strFacturaOriginal = "0"
                    End If
                End If
                ' CInt turns the candidate back into a number, and +1 changes the last used folio
                ' into the next one before llena_ceros is applied with width 6.
                _strFacturaOriginal = funciones.llena_ceros(CInt(_strFacturaOriginal) + 1, 6)

                _strMensajeDeError = ""

                ' Second pass: every stored folio goes through CInt and the largest is kept, while
                ' non-numeric folios fall into the empty Catch. If MAX returns 9 while the rows
                ' hold 9 and 10, the first candidate is 10 and this loop's 11 replaces it. With no
                ' rows numero_fact_maximo stays 0 and the first candidate stands.
                Dim numero_fact_maximo As String
                Dim dtb_numeros_facturas As New DataTable
                dtb_numeros_facturas = conBD.consultar_tabla("SELECT cfdi_folio FROM top_cfd WHERE cfdi_empresaID = " & _strSucursal & " AND cfdi_serie ='" & Replace(serie, "'", "''") & "'")
                numero_fact_maximo = "0"

                If Not dtb_numeros_facturas Is Nothing Then
                    If dtb_numeros_facturas.Rows.Count > 0 Then
                        Dim dtr_numeros_facturas As DataRow
                        Dim n As Integer = 0
                        For Each dtr_numeros_facturas In dtb_numeros_facturas.Rows
                            Try
                                If CInt(dtr_numeros_facturas.Item("cfdi_folio")) > n Then
                                    n = CInt(dtr_numeros_facturas.Item("cfdi_folio"))
                                End If
                            Catch
                            End Try
                        Next
                        numero_fact_maximo = funciones.llena_ceros(n + 1, 6)
                    End If
                End If

                If CInt(numero_fact_maximo) > CInt(_strFacturaOriginal) Then
                    _strFacturaOriginal = numero_fact_maximo
                End If

            Else
                _strMensajeDeError = conBD.mensaje_de_error
            End If
        Else
            _strMensajeDeError = "No ha asignado la sucursal de este comprobante"
        End If
    End Sub

    ''' <summary>
    ''' Stores the branch and then runs the two-argument version, so _strSucursal stays set for
    ''' later calls on this instance.
    ''' </summary>
    Public Overloads Sub obtener_numero_factura(ByVal sucursal As Integer, ByVal serie As String, ByVal tipo As Integer)
        _strSucursal = sucursal.ToString
        obtener_numero_factura(serie, tipo)
    End Sub

    ''' <summary>
    ''' Creates the tax accumulator with impuesto, tipo, tasa and importe columns;
    ''' agregar_impuesto_lineal and its helpers depend on this table.
    ''' </summary>
    Public Sub New()
        _estaLleno = False
        _dtbImpuestos = New DataTable
        _dtbImpuestos.Columns.Add("impuesto", Type.GetType("System.String"))
        _dtbImpuestos.Columns.Add("tipo", Type.GetType("System.Int16"))
        _dtbImpuestos.Columns.Add("tasa", Type.GetType("System.Double"))
        _dtbImpuestos.Columns.Add("importe", Type.GetType("System.Double"))

    End Sub

    ''' <summary>
    ''' This overload only records the branch. _dtbImpuestos stays Nothing, so the tax methods and
    ''' _dtImpuestos need the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal sucursal_comprobante As String)
        _estaLleno = False
        _strSucursal = sucursal_comprobante
    End Sub

#End Region

#Region "Sub's"

#Region "Constructor"

    ''' <summary>
    ''' Accumulates one tax line. Negative amounts are ignored, a row with the same name, rate and
    ''' type gets the amount added, and otherwise a new row is created. IVA at 0.16, type 1, added
    ''' with 16 and then 4 leaves a single row holding 20.
    ''' </summary>
    Public Function agregar_impuesto_lineal(ByVal nombre_impuesto As String, ByVal tipo_impuesto As Integer, ByVal tasa_impuesto As Double, ByVal importe_impuesto As Double) As Boolean

        'Si es mayor o igual a cero se agregan impuestos
        If importe_impuesto >= 0 Then
            'Validar que el impuesto no esté en la lista
            If existe_impuesto(nombre_impuesto, tasa_impuesto, tipo_impuesto) = True Then
                sumar_importe(nombre_impuesto, tasa_impuesto, importe_impuesto, tipo_impuesto)
            Else
                agrega_impuesto(nombre_impuesto, tasa_impuesto, importe_impuesto, tipo_impuesto)
            End If
        End If
    End Function

    Private Function existe_impuesto(ByVal nombre_impuesto As String, ByVal tasa_impuesto As Double, ByVal tipo_impuesto As Integer) As Boolean
        Dim dtr_impuesto As DataRow
        For i As Integer = 0 To _dtbImpuestos.Rows.Count - 1
            dtr_impuesto = _dtbImpuestos.Rows(i)
            ' A match needs all three keys, with rate and type compared as Double, so the same tax
            ' at a different rate or type gets its own row.
            If dtr_impuesto.Item("impuesto").ToString = nombre_impuesto And CDbl(dtr_impuesto.Item("tasa")) = tasa_impuesto And CDbl(dtr_impuesto.Item("tipo")) = tipo_impuesto Then
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub sumar_importe(ByVal nombre_impuesto As String, ByVal tasa_impuesto As Double, ByVal importe_impuesto As Double, ByVal tipo_impuesto As Integer)
        Dim drow_impuestos As DataRow
        For i As Integer = 0 To _dtbImpuestos.Rows.Count - 1
            drow_impuestos = _dtbImpuestos.Rows(i)
            ' Adds to the first row matching the same three keys that existe_impuesto checked.
            ' Only one row per key exists, because agrega_impuesto is reached only when no match
            ' was found.
            If drow_impuestos.Item("impuesto").ToString = nombre_impuesto And drow_impuestos.Item("tasa").ToString = tasa_impuesto And drow_impuestos.Item("tipo").ToString = tipo_impuesto Then
                drow_impuestos.Item("importe") += importe_impuesto
                Exit Sub
            End If
        Next
    End Sub

    Private Sub agrega_impuesto(ByVal nombre_impuesto As String, ByVal tasa_impuesto As Double, ByVal importe As Double, ByVal tipo_de_impuesto As Integer)
        Dim dtrImpuesto As DataRow = _dtbImpuestos.NewRow
        dtrImpuesto("impuesto") = nombre_impuesto
        dtrImpuesto("tipo") = tipo_de_impuesto
        dtrImpuesto("tasa") = tasa_impuesto
        dtrImpuesto("importe") = importe
        _dtbImpuestos.Rows.Add(dtrImpuesto)
        dtrImpuesto = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Same header with SucursalID 0, which obtener_factura reads as an instruction to print
    ''' company data rather than branch data.
    ''' </summary>
    Public Sub agrega_encabezado(ByVal version As Double, ByVal empresaID As Integer, ByVal serie As String, ByVal folio As String, ByVal fecha As String, ByVal clienteID As Integer, ByVal usuarioID As Integer, ByVal formadepago As String, ByVal condicionID As Integer, ByVal metododepagoID As Integer, ByVal tipocomprobanteID As Integer, ByVal clasificacionID As clasificacion_comprobante, ByVal bancoID As Integer, ByVal subtotal As Double, ByVal descuento As Double, ByVal motivodescuento As String, ByVal total As Double, ByVal estatus As Boolean, ByVal observacion As String, ByVal tipocambio As Double, ByVal monedaID As Integer)
        agrega_encabezado(version, empresaID, serie, folio, fecha, clienteID, usuarioID, formadepago, condicionID, metododepagoID, tipocomprobanteID, clasificacionID, bancoID, subtotal, descuento, motivodescuento, total, estatus, observacion, tipocambio, monedaID, 0)
    End Sub

    Public Sub agrega_encabezado(ByVal version As Double, ByVal empresaID As Integer, ByVal serie As String, ByVal folio As String, ByVal fecha As String, ByVal clienteID As Integer, ByVal usuarioID As Integer, ByVal formadepago As String, ByVal condicionID As Integer, ByVal metododepagoID As Integer, ByVal tipocomprobanteID As Integer, ByVal clasificacionID As clasificacion_comprobante, ByVal bancoID As Integer, ByVal subtotal As Double, ByVal descuento As Double, ByVal motivodescuento As String, ByVal total As Double, ByVal estatus As Boolean, ByVal observacion As String, ByVal tipocambio As Double, ByVal monedaID As Integer, ByVal SucursalID As Integer)
        Dim sentencia As String
        Dim nodo_a_buscar As String
        sentencia = "INSERT INTO top_cfd (cfdi_version, cfdi_empresaID, cfdi_serie, cfdi_folio, cfdi_fecha, cfdi_clienteID, cfdi_usuarioID, cfdi_formadepago, cfdi_condicionID, cfdi_metodopagoID, cfdi_tipocomprobanteID, cfdi_clasificacionID, cfdi_bancoID, cfdi_subtotal, cfdi_descuento, cfdi_motivodescuento, cfdi_total, cfdi_estatus, cfdi_observacion, cfdi_tipocambio, cfdi_monedaID, cfdi_archivoxml, cfdi_sucursalID) " & _
            " VALUES (" & version & ", " & empresaID & ", '" & Replace(serie, "'", "''") & "', '" & Replace(folio, "'", "''") & "', '" & Replace(fecha, "'", "''") & "', " & clienteID & ", " & usuarioID & ", '" & Replace(formadepago, "'", "''") & "', " & condicionID & ", " & metododepagoID & ", " & tipocomprobanteID & ", " & clasificacionID & "," & bancoID & "," & subtotal & "," & descuento & ", '" & Replace(motivodescuento, "'", "''") & "', " & total & "," & estatus & ", '" & Replace(observacion, "'", "''") & "', " & tipocambio & "," & monedaID & ",'@ARCH_XML', " & SucursalID & ");"
        _colSentencias.Add(sentencia)
        _colSentencias.Add("SELECT @@IDENTITY")
        If _objConstructor.cadenaSQL <> "" Then
            _colSentencias.Add(_objConstructor.cadenaSQL)
        End If

        sentencia = Nothing
        GC.Collect()
    End Sub

    Public Sub agregar_concepto(ByVal productoID As Integer, ByVal cantidad As Double, ByVal valorunitario As Double, ByVal importe As Double, ByVal descuento As Double, ByVal tasaiva As Double, ByVal importeiva As Double, ByVal tasaieps As Double, ByVal importeieps As Double, ByVal tasaivaret As Double, ByVal importeivaret As Double)
        ' ID 0 falls back to product 1, the same default actualiza_datos_cfdi_recuperado uses for
        ' unknown product codes.
        If productoID = 0 Then productoID = 1
        Dim sentencia As String
        sentencia = "INSERT INTO top_conceptos (det_cfdiID, det_productoID, det_cantidad, det_valorunitario, det_importe, det_descuento, det_tasaiva, det_importeiva, det_tasaieps, det_importeieps, det_tasaivaret, det_importeivaret) " & _
            " VALUES (@ID, " & productoID & ", " & cantidad & ", " & valorunitario & ", " & importe & ", " & descuento & ", " & tasaiva & ", " & importeiva & ", " & tasaieps & ", " & importeieps & ", " & tasaivaret & ", " & importeivaret & ")"
        _colSentencias.Add(sentencia)
        sentencia = Nothing
        GC.Collect()
    End Sub

    Public Sub agregar_impuestoLocal(ByVal impuesto_ID As Integer, ByVal importe As Double)
        Dim sentencia As String
        sentencia = "INSERT INTO rel_impuesto_cfdi (ric_impuestoID, ric_cfdID, ric_importe) VALUES (" & impuesto_ID & ", @ID, " & importe & ")"
        _colSentencias.Add(sentencia)
        sentencia = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Queues an extra charge with its amount stored as quoted text; obtener_gastos later reads
    ''' back only the first such row of a comprobante.
    ''' </summary>
    Public Sub agrega_otro_gasto(ByVal descripcion_gasto As String, ByVal monto_gasto As String)
        Dim sentencia As String
        sentencia = "INSERT INTO cfdi_gastos(gto_cfdiID, gto_descripcion, gto_monto) values (@ID, '" & Replace(descripcion_gasto, "'", "''") & "', '" & Replace(monto_gasto, "'", "''") & "' );"
        _colSentencias.Add(sentencia)
        sentencia = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Stores the stamped XML and its UUID on the row found by company, series and folio. An empty
    ''' UUID stops before any database work and leaves an error, which timbrar_comprobante then
    ''' reports as stamped but not saved.
    ''' </summary>
    Public Sub actualiza_datos_cfdi(ByVal empresaID As Integer, ByVal serie As String, ByVal folio As String, ByVal xml As String, ByVal uuid As String)
        If uuid = "" Then
            _strMensajeDeError = "Error inesperado al recuperar el Timbre Fiscal. No se encontró un UUID."
            Exit Sub
        End If
        Dim sentencia As String
        Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        sentencia = "UPDATE top_cfd SET cfdi_archivoxml = '" & Replace(xml, "'", "''") & "', cfdi_uuid = '" & Replace(uuid, "'", "''") & "' WHERE cfdi_empresaID = " & empresaID & " AND  cfdi_serie = '" & Replace(serie, "'", "''") & "' AND cfdi_folio = '" & Replace(folio, "'", "''") & "';"
        conBD.ejecuta_sentencia(sentencia)
        _strMensajeDeError = conBD.mensaje_de_error
        conBD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Brings a comprobante recovered from the query service into the database. The client and
    ''' payment method are looked up by RFC and description and inserted if missing; then the header
    ''' update and one concept insert per XML Concepto run in one ejecuta_transaccion. The client
    ''' and payment-method inserts happen earlier and outside that transaction, so they stay even if
    ''' it fails.
    ''' </summary>
    Public Sub actualiza_datos_cfdi_recuperado(ByVal empresaID As Integer, ByVal serie As String, ByVal folio As String, ByVal xml As String, ByVal uuid As String)
        If uuid = "" Then
            _strMensajeDeError = "Error inesperado al recuperar el Timbre Fiscal. No se encontró un UUID."
            Exit Sub
        End If
        Try
            Dim sentencia As String = ""
            Dim sentencias As New ArrayList
            Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Dim idCliente As Integer
            Dim idCFDI As String
            ' cfdi_ID is found by series and folio only, without the company, and the later CInt
            ' on it needs that header row to exist.
            idCFDI = conBD.ejecutar_escalar("SELECT cfdi_ID FROM top_cfd WHERE cfdi_serie = '" & Replace(serie, "'", "''") & "' AND cfdi_folio = '" & Replace(folio, "'", "''") & "'")
            ' Checar si el cliente no está; si no, meterlo
            Dim rfcCliente, razonSocialCliente As String
            ' Values are found by plain text search, so a missing attribute comes back as 'Valor
            ' no encontrado', not as an empty string.
            rfcCliente = buscar_valor_XML_en_Cadena(xml, "rfc", "Receptor")
            razonSocialCliente = buscar_valor_XML_en_Cadena(xml, "nombre", "Receptor")
            Dim fechaCFDI, metodoDePago As String
            Dim dtb_cliente As DataTable
            Dim dtb_metodopago As DataTable
            Dim idMetodo As Integer
            fechaCFDI = buscar_valor_XML_en_Cadena(xml, "fecha", "")
            Dim total As String
            total = buscar_valor_XML_en_Cadena(xml, "total", "")
            metodoDePago = buscar_valor_XML_en_Cadena(xml, "metodoDePago", "")
            dtb_cliente = conBD.consultar_tabla("SELECT cli_ID FROM cat_clientes WHERE cli_rfc = '" & Replace(rfcCliente, "'", "''") & "'")
            dtb_metodopago = conBD.consultar_tabla("SELECT met_ID FROM cat_metodopago WHERE met_descripcion = '" & Replace(metodoDePago, "'", "''") & "'")

            ' idCliente stays 0 when no client has this RFC, which triggers the insert below; the
            ' ID returned by insertar_cliente is then used in the header update.
            If dtb_cliente.Rows.Count > 0 Then
                idCliente = dtb_cliente.Rows(0)(0).ToString
            End If
            If idCliente = 0 Then
                Dim Cliente As New clsCliente
                Try
                    Dim tipoCliente, EstadoPais, REF, Calle, numExt, numInt, colonia, localidad, municipio As String
                    Dim codigoPostal As String
                    Dim cp As Integer = 0
                    ' cp becomes 1 only for 13-character RFCs and is passed as the second argument
                    ' of insertar_cliente.
                    If rfcCliente.Length = 13 Then
                        cp = 1
                    End If
                    Calle = buscar_valor_XML_en_Cadena(xml, "calle", "Receptor")
                    numExt = buscar_valor_XML_en_Cadena(xml, "noExterior", "Receptor")
                    numInt = buscar_valor_XML_en_Cadena(xml, "noInterior", "Receptor")
                    colonia = buscar_valor_XML_en_Cadena(xml, "colonia", "Receptor")
                    municipio = buscar_valor_XML_en_Cadena(xml, "municipio", "Receptor")
                    localidad = buscar_valor_XML_en_Cadena(xml, "localidad", "Receptor")
                    EstadoPais = buscar_valor_XML_en_Cadena(xml, "estado", "Receptor")
                    ' The XML's pais value is what goes into the REF slot of insertar_cliente; the
                    ' referencia value read into tipoCliente is not passed on.
                    REF = buscar_valor_XML_en_Cadena(xml, "pais", "Receptor")
                    tipoCliente = buscar_valor_XML_en_Cadena(xml, "referencia", "Receptor")
                    codigoPostal = buscar_valor_XML_en_Cadena(xml, "codigoPostal", "Receptor")
                    idCliente = Cliente.insertar_cliente("", cp, razonSocialCliente, rfcCliente, "", "", "", "", "", "", "", 1, 1, 1, Calle, numExt, numInt, colonia, localidad, "", municipio, EstadoPais, REF, codigoPostal, "", False)
                Finally
                    If Not Cliente Is Nothing Then
                        Cliente.Dispose()
                    End If
                End Try
            End If
            If dtb_metodopago.Rows.Count > 0 Then
                idMetodo = dtb_metodopago.Rows(0)(0).ToString
            End If
            ' A payment method missing from the catalogue is inserted as active with met_numoblig
            ' false, and its ID is taken as MAX(met_ID) right after. If the insert reports an
            ' error, idMetodo stays 0.
            If idMetodo = 0 Then
                sentencia = "INSERT INTO cat_metodopago (met_descripcion, met_numoblig, met_estatus) VALUES('" & Replace(metodoDePago, "'", "''") & "',false,true)"
                conBD.ejecutar_escalar(sentencia)
                If conBD.mensaje_de_error = "" Then
                    sentencia = "SELECT MAX(met_ID) FROM cat_metodopago"
                    idMetodo = conBD.ejecutar_escalar(sentencia)
                End If
            End If

            ' valor_numerico_sql writes total with '.' whatever the machine culture. A total of
            ' 'Valor no encontrado' makes Decimal.Parse throw, which ends in the Catch below with
            ' nothing saved.
            sentencias.Add("UPDATE top_cfd SET cfdi_archivoxml = '" & Replace(xml, "'", "''") & "', cfdi_uuid = '" & Replace(uuid, "'", "''") & "', cfdi_fecha= '" & Replace(fechaCFDI, "'", "''") & "', cfdi_total=" & valor_numerico_sql(total) & ", cfdi_clienteID =  " & idCliente & ", cfdi_metodopagoID = " & idMetodo & " WHERE cfdi_empresaID = " & empresaID & " AND  cfdi_serie = '" & Replace(serie, "'", "''") & "' AND cfdi_folio = '" & Replace(folio, "'", "''") & "';")

            ' Agregar conceptos
            Dim dseComprobanteFiscal As New DataSet
            Dim msArchivoXML As New IO.MemoryStream(System.Text.Encoding.UTF8.GetBytes(xml))
            Dim intCont As Integer = 0
            ' ReadXml infers tables from local element names, so concept elements appear in a
            ' 'Concepto' table whatever their namespace prefix. Each one becomes an INSERT
            ' carrying the cfdi_ID found above.
            dseComprobanteFiscal.ReadXml(msArchivoXML)
            If dseComprobanteFiscal.Tables.Contains("Concepto") Then
                For Each dtrBD As DataRow In dseComprobanteFiscal.Tables("Concepto").Rows

                    intCont = 0
                    Dim claveNoIdentificacion, cantidad, valorUnitario, importeConcepto As String
                    claveNoIdentificacion = dtrBD("noIdentificacion").ToString()
                    cantidad = dtrBD("cantidad").ToString
                    valorUnitario = dtrBD("valorUnitario").ToString
                    importeConcepto = dtrBD("importe").ToString
                    Dim idProducto As String
                    idProducto = conBD.ejecutar_escalar("SELECT prod_ID FROM cat_productos WHERE prod_codigo = '" & Replace(claveNoIdentificacion, "'", "''") & "'")
                    ' A code that matches no product, whether the result is empty or non-numeric,
                    ' falls back to product 1.
                    If IsNumeric(idProducto) Then
                        intCont = idProducto
                    Else
                        intCont = 1
                    End If

                    sentencias.Add("INSERT INTO top_conceptos (det_cfdiID, det_productoID, det_cantidad, det_valorunitario, det_importe) VALUES (" & CInt(idCFDI) & ", " & intCont & ", " & valor_numerico_sql(cantidad) & ", " & valor_numerico_sql(valorUnitario) & ", " & valor_numerico_sql(importeConcepto) & ")")
                Next
            End If
            ' The header update and all concept inserts succeed or fail together, and the
            ' connector's error text becomes _strMensajeDeError.
            conBD.ejecuta_transaccion(sentencias)
            _strMensajeDeError = conBD.mensaje_de_error
            conBD.Dispose()
            GC.Collect()
        Catch ex As Exception
            _strMensajeDeError = "Error interno al actualizar comprobante recuperado. " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Turns a number written with '.' into an invariant literal for SQL and keeps the decimal's
    ''' scale: ' 12.50 ' gives 12.50 and 1e3 gives 1000. Text that is not a number throws.
    ''' </summary>
    Private Function valor_numerico_sql(ByVal valor As String) As String
        Return Decimal.Parse(valor.Trim, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    Public Sub guardar_comprobante(ByVal archivo_xml As String)
        Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim UltimaSentencia As String = ""
        _colSentencias(0) = _colSentencias(0).ToString.Replace("@ARCH_XML", Replace(archivo_xml, "'", "''"))
        conBD.ejecuta_transaccion_id(_colSentencias)
        For i As Integer = 0 To _colSentencias.Count - 1
            UltimaSentencia = UltimaSentencia & _colSentencias(i).ToString()
        Next
        System.IO.File.WriteAllText("UltimaSentencia.txt", UltimaSentencia)
        _strMensajeDeError = conBD.mensaje_de_error
        conBD.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Returns the stored XML text for company, series and folio. exportar_pdf, imprimir and
    ''' obtener_acuse_CFDI compare the result with the empty string to detect a comprobante without
    ''' XML.
    ''' </summary>
    Public Function obtener_xml_comprobante(ByVal empresaID As Integer, ByVal serie As String, ByVal folio As String) As String
        Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim xml As String
        xml = conBD.ejecutar_escalar("SELECT cfdi_archivoxml FROM top_cfd WHERE cfdi_empresaID = " & empresaID & " AND cfdi_serie = '" & Replace(serie, "'", "''") & "' AND cfdi_folio = '" & Replace(folio, "'", "''") & "'")
        conBD.Dispose()
        GC.Collect()
        Return xml
    End Function

    ''' <summary>
    ''' Returns True only when the stored cfdi_estatus text is exactly 'False'; any other text,
    ''' including empty, gives False. cancelar_comprobante sets that column to 0. exportar_pdf
    ''' passes this value to genera_PDF, and exportarPDFSW sends its negation.
    ''' </summary>
    Public Function obtener_estatus_comprobante(ByVal empresaID As Integer, ByVal serie As String, ByVal folio As String) As Boolean
        Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim estatus_comprobante As String
        estatus_comprobante = conBD.ejecutar_escalar("SELECT cfdi_estatus FROM top_cfd WHERE cfdi_empresaID = " & empresaID & " AND cfdi_serie = '" & Replace(serie, "'", "''") & "' AND cfdi_folio = '" & Replace(folio, "'", "''") & "'")
        conBD.Dispose()
        Return estatus_comprobante = "False"
    End Function

    ''' <summary>
    ''' Raw observation text, which exportar_pdf and imprimir pass to exportarPDFSW for nómina PDFs.
    ''' </summary>
    Public Function obtener_observacion(ByVal empresaID As Integer, ByVal serie As String, ByVal folio As String) As String
        Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim observacion As String
        Dim sentencia As String
        sentencia = "SELECT cfdi_observacion FROM top_cfd WHERE cfdi_empresaID = " & empresaID & " AND cfdi_serie = '" & Replace(serie, "'", "''") & "' AND cfdi_folio = '" & Replace(folio, "'", "''") & "'"
        observacion = conBD.ejecutar_escalar(sentencia)
        conBD.Dispose()
        Return observacion
    End Function

    'Crear carpetas por fecha
    Function crear_carpetas(ByVal rutaCarpeta As String, ByVal datfecha As Date) As String
        ' Returns the date folder under rutaCarpeta and creates it when rutaCarpeta exists. The
        ' default is a flat yyyyMMdd folder; when CARPETAS_ORGANIZADAS is true it is
        ' Year\Month\Day with no zero padding, so month 3 and day 5 give ...\3\5. When rutaCarpeta
        ' is missing nothing is created, but the path is still returned.
        Dim carpetasOrganizadas As Boolean = CBool(clsConfiguracion.LeerVariable("CARPETAS_ORGANIZADAS"))
        Dim carp As String = datfecha.ToString("yyyyMMdd")
        Dim strAño As String
        Dim strMes As String
        Dim strDia As String
        If carpetasOrganizadas = False Then
            If System.IO.Directory.Exists(rutaCarpeta) Then
                If Not System.IO.Directory.Exists(rutaCarpeta & "\" & carp) Then
                    System.IO.Directory.CreateDirectory(rutaCarpeta & "\" & carp)
                End If
            End If
            Return rutaCarpeta & "\" & carp
        Else
            strAño = datfecha.Year.ToString()
            strMes = strAño & "\" & datfecha.Month.ToString()
            strDia = strMes & "\" & datfecha.Day.ToString()
            carp = strDia
            If System.IO.Directory.Exists(rutaCarpeta) Then
                If Not System.IO.Directory.Exists(rutaCarpeta & "\" & strAño) Then
                    System.IO.Directory.CreateDirectory(rutaCarpeta & "\" & strAño)
                End If
                If Not System.IO.Directory.Exists(rutaCarpeta & "\" & strMes) Then
                    System.IO.Directory.CreateDirectory(rutaCarpeta & "\" & strMes)
                End If
                If Not System.IO.Directory.Exists(rutaCarpeta & "\" & strDia) Then
                    System.IO.Directory.CreateDirectory(rutaCarpeta & "\" & strDia)
                End If
            End If
            Return rutaCarpeta & "\" & strDia
        End If
    End Function

    ''' <summary>
    ''' E-mails the PDF and XML of a stored comprobante. It resolves the address, renders the PDF
    ''' again, writes the XML if it is missing, fills the HTML template and hands everything to
    ''' clsCorreo. Each step runs only while _strMensajeDeError is empty, so the method depends on
    ''' it starting clear.
    ''' </summary>
    Public Sub enviar_comprobante(ByVal sucursal_comprobante As Integer, ByVal rfc_emisor As String, ByVal serie As String, ByVal folio As String, ByVal fecha_emision As Date, ByVal correo_electronico As String, ByVal CODCLI As String)
        Dim dtbDatosEmpresa As DataRow = Nothing
        Dim claseEmpresa As New clsEmpresas
        Dim carpetaXML As String
        Dim carpetaPDF As String
        Dim claseCorreo As New clsCorreo
        Dim cuerpoCorreo As String
        Dim rutaPDF As String
        Dim rutaXML As String
        Dim rutalogo As String
        Dim dts As DataSet
        Dim classGeneraPDF As New GeneraPDF.GeneraPDF
        Dim clsSmtp As clsSMTP
        Dim clsCorreoSMTP As clsCorreo
        ' Values outside 0 to 6 leave GeneraPDF's own decimal setting in place.
        If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
            classGeneraPDF._Numero_Decimales = My.Settings.NumDecimales
        End If

        claseEmpresa.obtener_datos(sucursal_comprobante)

        ' When no address is passed, the client's stored address is looked up by client code.
        If correo_electronico = "" Then
            Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Try
                correo_electronico = conBD.ejecutar_escalar("SELECT cli_correo from cat_clientes where cli_codigo = '" & Replace(CODCLI, "'", "''") & "'")
            Finally
                If Not conBD Is Nothing Then
                    conBD.Dispose()
                End If
            End Try
        End If
        ' The whole address string goes to Validar_correos; it is split into separate recipients
        ' only when sending.
        If correo_electronico = "" Then
            _strMensajeDeError = "El cliente no tiene agregado un correo electrónico"
        ElseIf claseCorreo.Validar_correos(correo_electronico) = True Then

            ' The PDF and the XML share the RFC_serie_folio base name inside their date folders,
            ' and the extensions are added at each use.
            carpetaPDF = crear_carpetas(claseEmpresa.carpetapdf, fecha_emision) & "\" & obtener_nombre_archivo(rfc_emisor, serie, folio)
            carpetaXML = crear_carpetas(claseEmpresa.carpetaxml, fecha_emision) & "\" & obtener_nombre_archivo(rfc_emisor, serie, folio)

            ' The old PDF is deleted and exportar_pdf is told to overwrite, so the attached PDF is
            ' freshly rendered. For nómina exports exportar_pdf leaves _strMensajeDeError
            ' untouched, and the cause is in clsConfiguracion._MensajeError, which is appended
            ' here.
            If IO.File.Exists(carpetaPDF & ".pdf") Then
                IO.File.Delete(carpetaPDF & ".pdf")
            End If
            If exportar_pdf(sucursal_comprobante, serie, folio, carpetaPDF & ".pdf", True) = False AndAlso _strMensajeDeError = "" Then
                _strMensajeDeError = "Error al exportar PDF. " & clsConfiguracion._MensajeError
            End If
            If _strMensajeDeError = "" Then
                ' An existing XML file is kept as it is; only a missing one is written from the
                ' database.
                If (Not IO.File.Exists(carpetaXML & ".xml")) Then
                    classGeneraPDF.guardar_archivo_xml(obtener_xml_comprobante(sucursal_comprobante, serie, folio), carpetaXML & ".xml")
                End If
                If _strMensajeDeError = "" Then
                    clsSmtp = New clsSMTP

                    rutalogo = ""

                    ' The company logo path wins; failing that, imagenes\logo.png under the
                    ' install folder is used, and failing both no logo is attached.
                    If IO.File.Exists(claseEmpresa.archivologo) Then
                        rutalogo = claseEmpresa.archivologo
                    Else
                        'Si no encuentra el logo en la ruta de la base de datos lo toma de la carpeta de instalación
                        If IO.File.Exists(My.Application.Info.DirectoryPath & "\imagenes\logo.png") Then
                            rutalogo = My.Application.Info.DirectoryPath & "\imagenes\logo.png"
                        End If
                    End If

                    ' Leer_XML fills _Archivo_dataset, whose Receptor and Comprobante rows supply
                    ' the placeholders below.
                    classGeneraPDF.Leer_XML(carpetaXML & ".xml")
                    classGeneraPDF.AgregarXML(carpetaXML & ".xml")

                    ' Without legal\correo.html, the plain body from clsSMTP is sent.
                    If IO.File.Exists(My.Application.Info.DirectoryPath & "\legal\correo.html") Then
                        Using Reader As New IO.StreamReader(My.Application.Info.DirectoryPath & "\legal\correo.html")
                            cuerpoCorreo = Reader.ReadToEnd
                        End Using

                        cuerpoCorreo = cuerpoCorreo.Replace("[EMISOR]", My.Settings.nombreEmisor)
                        cuerpoCorreo = cuerpoCorreo.Replace("[RFCEMISOR]", My.Settings.RFCEmisor)
                        cuerpoCorreo = cuerpoCorreo.Replace("[RECEPTOR]", classGeneraPDF._Archivo_dataset.Tables("Receptor").Rows(0)("nombre").ToString)
                        cuerpoCorreo = cuerpoCorreo.Replace("[RFCRECEPTOR]", classGeneraPDF._Archivo_dataset.Tables("Receptor").Rows(0)("rfc").ToString)
                        cuerpoCorreo = cuerpoCorreo.Replace("[SERIE]", classGeneraPDF._Archivo_dataset.Tables("Comprobante").Rows(0)("serie").ToString)
                        cuerpoCorreo = cuerpoCorreo.Replace("[FOLIO]", classGeneraPDF._Archivo_dataset.Tables("Comprobante").Rows(0)("folio").ToString)
                        cuerpoCorreo = cuerpoCorreo.Replace("[FOLIOFISCAL]", classGeneraPDF._UUID)
                        ' The total goes through CDbl and is printed in the current culture's
                        ' currency format.
                        cuerpoCorreo = cuerpoCorreo.Replace("[MONTO]", CDbl(classGeneraPDF._Archivo_dataset.Tables("Comprobante").Rows(0)("total").ToString()).ToString("C"))
                        cuerpoCorreo = cuerpoCorreo.Replace("[CORREO]", claseEmpresa.correo)
                        cuerpoCorreo = cuerpoCorreo.Replace("[NOMBRE PRODUCTO]", Now.Year.ToString & ". " & My.Settings.NombreProducto)
                        ' When TipoVersion is not 1, the company's body text, web page and logo
                        ' name replace the placeholders, the logo name being the file name without
                        ' extension and with spaces turned into underscores. TipoVersion 1 instead
                        ' uses fixed texts, a remote image address in place of cid:[LOGO], and the
                        ' _publicad block.
                        If My.Settings.TipoVersion <> 1 Then
                            cuerpoCorreo = cuerpoCorreo.Replace("[CUERPO]", clsSmtp.cuerpo)
                            cuerpoCorreo = cuerpoCorreo.Replace("[PAGINA]", claseEmpresa.sitioweb)
                            cuerpoCorreo = cuerpoCorreo.Replace("[LOGO]", IO.Path.GetFileNameWithoutExtension(rutalogo).Replace(" ", "_"))
                            cuerpoCorreo = cuerpoCorreo.Replace("[PUBLICIDAD]", "")
                        Else
                            cuerpoCorreo = cuerpoCorreo.Replace("[CUERPO]", "Haz recibido un CFDI.")
                            cuerpoCorreo = cuerpoCorreo.Replace("[PAGINA]", "http://www.proveedor.example/")
                            cuerpoCorreo = cuerpoCorreo.Replace("cid:[LOGO]", "http://www.proveedor.example/prod/img/logo_producto.png")
                            cuerpoCorreo = cuerpoCorreo.Replace("[PUBLICIDAD]", _publicad)
                        End If

                    Else
                        cuerpoCorreo = clsSmtp.cuerpo
                    End If

                    ' SMTP settings are loaded for the same branch. Attachments go in the order
                    ' PDF, XML, then the logo when one was found.
                    clsSmtp.obtener_datos_empresa(sucursal_comprobante)
                    clsCorreoSMTP = New clsCorreo

                    clsCorreoSMTP.agregar_archivo_adjunto(carpetaPDF & ".pdf")
                    clsCorreoSMTP.agregar_archivo_adjunto(carpetaXML & ".xml")
                    If rutalogo <> "" Then
                        clsCorreoSMTP.agregar_archivo_adjunto(rutalogo)
                    End If

                    ' Each part of the address string split on ';' or ',' becomes a recipient; the
                    ' error text from clsCorreo replaces _strMensajeDeError when there is one.
                    clsCorreoSMTP.enviarCorreoSimple(cuerpoCorreo, correo_electronico.Split(";"c, ","c).ToList(), clsSmtp.asunto, clsSmtp.correoDesde, clsSmtp.cuenta, clsSmtp.clave, clsSmtp.host, clsSmtp.puerto, clsSmtp.SSL, True, False)

                    If clsCorreoSMTP.MensajeDeError <> "" Then
                        _strMensajeDeError = clsCorreoSMTP.MensajeDeError
                    End If

                    clsSmtp.Dispose()
                    clsCorreoSMTP.Dispose()
                End If

            End If
        Else
            _strMensajeDeError = claseCorreo.MensajeDeError
        End If

        carpetaXML = Nothing
        carpetaPDF = Nothing
        rutaPDF = Nothing

        ' These three objects are disposed on every path, including address failures; clsSmtp and
        ' clsCorreoSMTP are disposed only inside the send branch that creates them.
        classGeneraPDF.Dispose()
        claseEmpresa.Dispose()
        claseCorreo.Dispose()

        GC.Collect()

    End Sub

    ''' <summary>
    ''' Packs receptor, folio, UUID, total and company contact fields from _dtsComprobante into a
    ''' detached row with eight text columns. SerieFolio reads 'serie - folio', or just the folio
    ''' when the series is blank.
    ''' </summary>
    Private Overloads Function obtener_datos_envio_correo() As DataRow
        Dim dtblEnvioCorreo As New DataTable
        ' This first row is replaced by the NewRow call below, made after the columns are added,
        ' so only the second row carries the eight columns.
        Dim drowEnvioCorreo As DataRow = dtblEnvioCorreo.NewRow

        dtblEnvioCorreo.Columns.Add("Receptor")
        dtblEnvioCorreo.Columns.Add("RFCReceptor")
        dtblEnvioCorreo.Columns.Add("SerieFolio")
        dtblEnvioCorreo.Columns.Add("UUID")
        dtblEnvioCorreo.Columns.Add("Monto")
        dtblEnvioCorreo.Columns.Add("Correo")
        dtblEnvioCorreo.Columns.Add("Logo")
        dtblEnvioCorreo.Columns.Add("Pagina")

        drowEnvioCorreo = dtblEnvioCorreo.NewRow()

        Dim drow_receptor As DataRow = _dtsComprobante.Tables("OF_RECEPTOR").Rows(0)
        drowEnvioCorreo("Receptor") = drow_receptor("nombre").ToString
        drowEnvioCorreo("RFCReceptor") = drow_receptor("rfc").ToString
        drow_receptor = Nothing

        Dim drow_folio As DataRow = _dtsComprobante.Tables("OF_FOLIO").Rows(0)
        If drow_folio("serieOriginal").ToString.Trim = "" Then
            drowEnvioCorreo("SerieFolio") = drow_folio("facturaOriginal").ToString
        Else
            drowEnvioCorreo("SerieFolio") = drow_folio("serieOriginal").ToString & " - " & drow_folio("facturaOriginal").ToString
        End If

        drowEnvioCorreo("UUID") = drow_folio("UUID").ToString
        drowEnvioCorreo("Monto") = drow_folio("total").ToString

        drowEnvioCorreo("Correo") = _dtsComprobante.Tables("OF_EMPRESA").Rows(0).Item("correoElectronico").ToString
        drowEnvioCorreo("Logo") = _dtsComprobante.Tables("OF_EMPRESA").Rows(0).Item("rutaLogo").ToString
        drowEnvioCorreo("Pagina") = _dtsComprobante.Tables("OF_EMPRESA").Rows(0).Item("paginaDeInternet").ToString

        ' When TipoVersion is not 1, a public image address replaces Logo if the configured logo
        ' file is absent. Under TipoVersion 1, Logo is set to the product image.
        If My.Settings.TipoVersion <> 1 Then
            If IO.File.Exists(_dtsComprobante.Tables("OF_EMPRESA").Rows(0).Item("rutaLogo").ToString) Then
                drowEnvioCorreo("Logo") = _dtsComprobante.Tables("OF_EMPRESA").Rows(0).Item("rutaLogo").ToString
            Else
                'Cargar un logotipo público
                drowEnvioCorreo("Logo") = "http://www.proveedor.example/images/logo_publico.jpg"
            End If
        Else
            drowEnvioCorreo("Logo") = "http://www.proveedor.example/prod/img/logo_producto.png"
        End If

        drow_folio = Nothing
        obtener_datos_envio_correo = drowEnvioCorreo

        drowEnvioCorreo = Nothing

        GC.Collect()

    End Function

    ''' <summary>
    ''' Cancels a stamped CFDI. It checks the licence and signs a cancellation request with the
    ''' company certificate and key into a timestamped file. The request goes through
    ''' cancelarDORRILIA for TipoDesarrollo 4 to 7, or cancelarRV otherwise, and cfdi_estatus is set
    ''' to 0 only when the service accepts. The result is reported only in _strMensajeDeError, where
    ''' empty means cancelled.
    ''' </summary>
    Sub cancelar_comprobante(ByVal sucursal_comprobante As String, ByVal serie_original As String, ByVal factura_original As String, ByVal fecha_emision As String, ByVal uuid As String)
        ' A licence failure exits here without setting a message; licencia_valida has already
        ' shown its own dialog.
        If licencia_valida(fecha_emision) = False Then Exit Sub

        Try
            Dim objCancelacion As New RVCancelacion.Cancelacion
            Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)

            Dim clsTimbre As New TimbradoRV.Timbrar
            ' The file name carries the current time to the second, so two cancellations started
            ' in the same second share one file.
            Dim rutaArchivo As String = Application.StartupPath & "\documentos\cancelaciones\" & Now.ToString("yyyyMMdd_HH_mm_ss") & "_XMLCancelacion.xml"

            Dim clsEmpresa As New clsEmpresas

            clsEmpresa.obtener_datos(sucursal_comprobante)

            ' The folder must exist before crearXMLCancelacionArchivo writes into it.
            If Not IO.Directory.Exists(Application.StartupPath & "\documentos\cancelaciones") Then
                IO.Directory.CreateDirectory(Application.StartupPath & "\documentos\cancelaciones")
            End If

            With clsEmpresa
                objCancelacion.crearXMLCancelacionArchivo(.archivocertificado, .archivollave, .clavellave, uuid, rutaArchivo)

            End With

            If objCancelacion.MensajeDeError = "" Then


                Dim sentencia As String

                Select Case My.Settings.TipoDesarrollo
                    Case 4, 5, 6, 7
                        _strMensajeDeError = cancelarDORRILIA(My.Settings.usuarioCFDI, My.Settings.contrasenaCFDI, My.Settings.RFCEmisor, rutaArchivo)
                    Case Else
                        _strMensajeDeError = cancelarRV(My.Settings.usuarioCFDI, My.Settings.contrasenaCFDI, My.Settings.RFCEmisor, rutaArchivo)
                End Select

                If _strMensajeDeError = "" Then
                    ' The local status changes only after the service has accepted the
                    ' cancellation.
                    sentencia = "UPDATE top_cfd SET cfdi_estatus = 0 WHERE cfdi_empresaID = " & sucursal_comprobante & " AND  cfdi_serie = '" & Replace(serie_original, "'", "''") & "' AND cfdi_folio = '" & Replace(factura_original, "'", "''") & "'"
                    conBD.ejecuta_sentencia(sentencia)
                End If

                conBD.Dispose()
                clsEmpresa.Dispose()

                clsTimbre.Dispose()
                GC.Collect()
            Else
                _strMensajeDeError = "Error al crear la solicitud de cancelación: " & vbNewLine & objCancelacion.MensajeDeError
                conBD.Dispose()
                clsEmpresa.Dispose()
                clsTimbre.Dispose()
            End If
        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Sends the cancellation file as Base64 and maps the reply: state 0 gives an empty string, any
    ''' other state gives its Descripcion, and a failed call gives a connection message. Callers
    ''' treat the empty string as success.
    ''' </summary>
    Private Function cancelarRV(ByVal usuario As String, ByVal clave As String, ByVal rfc As String, ByVal archivoXML As String) As String
        Dim xml As String

        Dim objWS As New Timbrado.Service1
        Dim stusCancel As New Timbrado.StructCancel

        ' '.xml' is removed and added back, so the path ends in one .xml whether or not the caller
        ' included it: 'c.xml' and 'c' both read c.xml.
        Dim byteFile As Byte() = System.IO.File.ReadAllBytes(archivoXML.Replace(".xml", "") & ".xml")
        Dim archivoBase64 = System.Convert.ToBase64String(byteFile)

        Try
            stusCancel = objWS.CancelaRV(usuario, clave, rfc, archivoBase64)
        Catch ex As Exception
            Return "Error al conectar con el servicio: " & ex.Message
        End Try

        If stusCancel.state = 0 Then
            Return ""
        Else
            Return stusCancel.Descripcion
        End If
    End Function

    ''' <summary>
    ''' Same contract as cancelarRV, against the DORRILIA method.
    ''' </summary>
    Private Function cancelarDORRILIA(ByVal usuario As String, ByVal clave As String, ByVal rfc As String, ByVal archivoXML As String) As String
        Dim xml As String

        Dim objWS As New Timbrado.Service1
        Dim stusCancel As New Timbrado.StructCancel

        Dim byteFile As Byte() = System.IO.File.ReadAllBytes(archivoXML.Replace(".xml", "") & ".xml")
        Dim archivoBase64 = System.Convert.ToBase64String(byteFile)

        Try
            stusCancel = objWS.CancelaDORRILIA(usuario, clave, rfc, archivoBase64)
        Catch ex As Exception
            Return "Error al conectar con el servicio: " & ex.Message
        End Try

        If stusCancel.state = 0 Then
            Return ""
        Else
            Return stusCancel.Descripcion
        End If
    End Function

    ''' <summary>
    ''' Obtiene el acuse de la cancelación o de la consulta (CFDI cancelado - no cancelable)
    ''' </summary>
    ''' <param name="sucursal_comprobante">ID del comprobante</param>
    ''' <param name="serie_original">Serie del comprobante</param>
    ''' <param name="factura_original">Folio del comprobante</param>
    ''' <param name="uuid">UUID del CFDI</param>
    ''' <param name="fecha">Fecha de emisión</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function obtener_acuse_CFDI(ByVal sucursal_comprobante As String, ByVal serie_original As String, ByVal factura_original As String, ByVal uuid As String, ByVal fecha As String) As String
        ' Returns the path of a PDF acknowledgement for a comprobante, or an empty string. The
        ' stored XML is checked with the SAT: 'Cancelado' fetches the cancellation acuse, and any
        ' other status produces a status PDF. Exceptions are swallowed and give an empty path, so
        ' MensajeDeError has to be read for the cause.
        Dim rutaAcuse As String = ""
        Dim resumenAcuse As New resumenXML
        Try
            Dim xmlComprobante As String = obtener_xml_comprobante(sucursal_comprobante, serie_original, factura_original)

            If xmlComprobante <> "" Then
                ' On service errors verificaVigenciaXML shows its own dialog and leaves vigencia
                ' empty, which takes the status-PDF branch.
                resumenAcuse = verificaVigenciaXML(xmlComprobante)

                If resumenAcuse.vigencia = "Cancelado" Then
                    rutaAcuse = obtener_acuse_Cancelacion(sucursal_comprobante, serie_original, factura_original, uuid, fecha)
                Else
                    Dim pdfActual As String = generarPDFAcuseCFDI(sucursal_comprobante, serie_original, factura_original, resumenAcuse.vigencia)
                    ' MensajeDeError wraps _strMensajeDeError, so a message left by an earlier
                    ' step also withholds the path here.
                    If MensajeDeError = "" Then
                        rutaAcuse = pdfActual
                    End If

                End If
            Else
                _strMensajeDeError = "No se encontró el xml de este comprobante."
            End If

        Catch ex As Exception

        End Try

        Return rutaAcuse
    End Function

    ''' <summary>
    ''' Downloads the cancellation acuse and writes it as BOM-less UTF-8 XML named
    ''' RFC_serie_folio_AcuseCancelacion under documentos\cancelaciones, then renders its PDF next
    ''' to it. The service's empty-result message switches to a status PDF labelled 'Cancelado desde
    ''' el SAT', which generarPDFAcuseCFDI recognises and uses to add its extra legend.
    ''' </summary>
    Function obtener_acuse_Cancelacion(ByVal sucursal_comprobante As String, ByVal serie_original As String, ByVal factura_original As String, ByVal uuid As String, ByVal fecha As String) As String
        Dim objConsultas As New Consultas.Service1
        Dim respAcuse As Consultas.resp_Acuse
        Dim rutaAcuse As String = ""
        Dim rutaAcuseTemp As String = Application.StartupPath & "\documentos\cancelaciones\" & My.Settings.RFCEmisor & "_" & serie_original & "_" & factura_original & "_AcuseCancelacion"

        Try
            respAcuse = objConsultas.ConsultarAcuseCancelacion(My.Settings.RFCEmisor, My.Settings.usuarioCFDI, My.Settings.contrasenaCFDI, uuid, fecha)

            If respAcuse.Estado = 0 Then
                Dim rutaBase64 As String
                Dim encoding As New System.Text.UTF8Encoding(False)

                rutaBase64 = DecodeBase64(respAcuse.Xml)

                ' UTF8Encoding(False) writes no byte-order mark; generarPDFAcuseCancelacion reads
                ' the file back with DataSet.ReadXml.
                Using sw As New IO.StreamWriter(rutaAcuseTemp & ".xml", False, encoding)
                    sw.Write(rutaBase64)
                End Using

                ' generarPDFAcuseCancelacion writes the PDF under the same base name with .pdf,
                ' which is why the returned path is built from rutaAcuseTemp.
                generarPDFAcuseCancelacion(sucursal_comprobante, rutaAcuseTemp & ".xml")
                If MensajeDeError = "" Then
                    rutaAcuse = rutaAcuseTemp & ".pdf"
                End If

            Else
                ' The text is compared exactly, so any other wording from the service goes to the
                ' error branch.
                If respAcuse.MensajeDeError = "La consulta no genera resultados: Respuesta vacía" Then
                    rutaAcuse = generarPDFAcuseCFDI(sucursal_comprobante, serie_original, factura_original, "Cancelado desde el SAT")
                Else
                    _strMensajeDeError = respAcuse.MensajeDeError
                End If
            End If

        Catch ex As Exception
            _strMensajeDeError = ex.Message
            rutaAcuse = ""
        End Try

        Return rutaAcuse
    End Function

    ''' <summary>
    ''' Turns an SAT cancellation acuse XML into a PDF beside it, with .xml replaced by .pdf, using
    ''' rptAcuseCancelacion.rpt and the typed dsAcuseCancelacion. It fills one Empresa row, one
    ''' Acuse row with RFC, date and signature value, and one Folios row for each cancelled UUID.
    ''' </summary>
    Public Sub generarPDFAcuseCancelacion(ByVal empresaID As Integer, ByVal strRutaAcuse As String)
        Dim dsAcuse As DataSet
        ' '.xml' is removed and added back so the existence check works with or without the
        ' extension; ReadXml below uses the path exactly as given.
        If IO.File.Exists(strRutaAcuse.Replace(".xml", "") & ".xml") = False Then
            _strMensajeDeError = "No se pudo generar el PDF del archivo del acuse de cancelación. No se encontró el archivo XML."
            Exit Sub
        Else
            dsAcuse = New DataSet
        End If
        Dim dsHardcodeado As New dsAcuseCancelacion
        Dim objReporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument

        Try
            dsAcuse.ReadXml(strRutaAcuse)

            Dim strNombreTable As String = "CancelaCFDResult"
            Dim dtCancelacion As Date

            ' The acuse root may be CancelaCFDResult or Acuse, and whichever table exists supplies
            ' the Fecha.
            If dsAcuse.Tables.Contains(strNombreTable) = False Then
                strNombreTable = "Acuse"
            End If

            If dsAcuse.Tables.Contains(strNombreTable) Then

                Dim objEmpresa As New clsEmpresas
                Try
                    objEmpresa.obtener_datos(empresaID)

                    Dim bytesImagen As Byte()

                    If System.IO.File.Exists(objEmpresa.archivologo) Then
                        bytesImagen = IO.File.ReadAllBytes(objEmpresa.archivologo)
                    Else
                        bytesImagen = Nothing
                    End If

                    ' Values follow the column order of the typed Empresa table: logo bytes
                    ' (Nothing without a logo file), legal name, trade name, today's long date and
                    ' the legend.
                    dsHardcodeado.Tables("Empresa").Rows.Add(New Object() {bytesImagen, objEmpresa.nombre, objEmpresa.nombrecomercial, Now.ToLongDateString, "Este documento es una representación impresa de un acuse de cancelación regresado por el SAT."})

                Finally
                    If Not objEmpresa Is Nothing Then
                        objEmpresa.Dispose()
                    End If
                End Try

                'Obtenemos la fecha de creación del archivo de los cancelados desde el SAT
                Dim dtbFechaCancelacion As Date
                Try
                    dtbFechaCancelacion = IO.File.GetCreationTime(Application.StartupPath & "\documentos\cancelaciones\" & "20140903_17_35_20_XMLCancelacion.xml")
                Catch ex As Exception

                End Try

                Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                Try

                    ' The date is printed with the 'U' pattern (full date and time in universal
                    ' time) under es-ES, and SignatureValue comes from the XML's Signature table.
                    dsHardcodeado.Tables("Acuse").Rows.Add(New Object() {My.Settings.RFCEmisor, CDate(dsAcuse.Tables(strNombreTable).Rows(0).Item("Fecha")).ToString("U", System.Globalization.CultureInfo.CreateSpecificCulture("es-ES")), dsAcuse.Tables("Signature").Rows(0).Item("SignatureValue").ToString})

                    Dim dtbFolios As New DataTable()
                    Dim dtwFolios As DataRow
                    Dim strSQLFolios As String = ""

                    For Each dtwFolios In dsAcuse.Tables("Folios").Rows
                        ' Each UUID is matched to its local comprobante and client. An unknown
                        ' UUID still gets a row with blank fields and a 0.0 total, so every UUID
                        ' in the acuse is listed.
                        strSQLFolios = "SELECT cli_rfc, cli_razonsocial, cfdi_serie, cfdi_folio, cfdi_fecha, cfdi_total FROM top_cfd, cat_clientes WHERE cfdi_clienteID = cli_ID AND cfdi_uuid='" & Replace(dtwFolios.Item("UUID").ToString, "'", "''") & "'"
                        dtbFolios = conBD.consultar_tabla(strSQLFolios)
                        If dtbFolios.Rows.Count > 0 Then
                            dsHardcodeado.Tables("Folios").Rows.Add(New Object() {dtwFolios.Item("UUID").ToString, dtbFolios(0).Item("cfdi_serie").ToString, dtbFolios(0).Item("cfdi_folio").ToString, CDate(dtbFolios(0).Item("cfdi_fecha").ToString).ToString("U", System.Globalization.CultureInfo.CreateSpecificCulture("es-ES")), dtbFolios(0).Item("cfdi_total").ToString, dtbFolios(0).Item("cli_rfc").ToString, dtbFolios(0).Item("cli_razonsocial").ToString, "Cancelado"})
                        Else
                            dsHardcodeado.Tables("Folios").Rows.Add(New Object() {dtwFolios.Item("UUID").ToString, "", "", "", 0.0, "", "", "Cancelado"})
                        End If

                    Next
                Finally
                    If Not conBD Is Nothing Then
                        conBD.Dispose()
                    End If
                End Try

            Else
                _strMensajeDeError = "Archivo XML incorrecto. Este XML no tiene el formato correcto de una acuse de cancelación."
            End If

            objReporte.Load(Application.StartupPath & "\reportes\rptAcuseCancelacion.rpt")
            objReporte.SetDataSource(dsHardcodeado)

            Dim copcionesExportar As New CrystalDecisions.Shared.ExportOptions()
            Dim opcionesArchivoDestino As CrystalDecisions.Shared.DiskFileDestinationOptions

            opcionesArchivoDestino = CrystalDecisions.Shared.ExportOptions.CreateDiskFileDestinationOptions()

            copcionesExportar.ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            copcionesExportar.ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile

            ' The export target is the input path with .xml replaced by .pdf, the same name
            ' obtener_acuse_Cancelacion returns.
            opcionesArchivoDestino.DiskFileName = strRutaAcuse.Replace(".xml", ".pdf")
            copcionesExportar.ExportDestinationOptions = opcionesArchivoDestino

            objReporte.Export(copcionesExportar)
            objReporte.Close()
            objReporte.Dispose()
            copcionesExportar = Nothing

        Catch ex As Exception
            _strMensajeDeError = "Error al generar el PDF del acuse de cancelación. " & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Renders a status sheet for one comprobante with the acuse report. It holds the company
    ''' header, the stamp date and SAT seal from the stored XML's TimbreFiscalDigital, and a Folios
    ''' row carrying estado. It writes documentos\acuses\RFC_serie_folio.pdf and returns that path,
    ''' or an empty string after an exception.
    ''' </summary>
    Public Function generarPDFAcuseCFDI(ByVal empresaID As Integer, ByVal serie As String, ByVal folio As String, ByVal estado As String) As String
        Dim pdfAcuse As String = ""
        Dim dsAcuse As New dsAcuseCancelacion
        Dim objReporte As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim leyendaPDf As String = "Este documento es una representación impresa de la vigencia consultada en el SAT."
        Dim rutaAcuse As String = ""

        ' This literal is the value obtener_acuse_Cancelacion passes for CFDIs cancelled outside
        ' the system.
        If estado = "Cancelado desde el SAT" Then
            leyendaPDf = leyendaPDf & vbNewLine & "*Este CFDI fue cancelado desde el portal del SAT por lo que no se pudo recuperar su acuse de cancelación desde el sistema."
        End If

        Try
            Dim objEmpresa As New clsEmpresas()
            Try
                objEmpresa.obtener_datos(empresaID)

                Dim bytesImagen As Byte()

                If System.IO.File.Exists(objEmpresa.archivologo) Then
                    bytesImagen = IO.File.ReadAllBytes(objEmpresa.archivologo)
                Else
                    bytesImagen = Nothing
                End If

                dsAcuse.Tables("Empresa").Rows.Add(New Object() {bytesImagen, objEmpresa.nombre, objEmpresa.nombrecomercial, Now.ToLongDateString, leyendaPDf})

                'Primera carpeta 
                If IO.Directory.Exists(Application.StartupPath & "\documentos\acuses") = False Then
                    IO.Directory.CreateDirectory(Application.StartupPath & "\documentos\acuses")
                End If

                rutaAcuse = Application.StartupPath & "\documentos\acuses\" & obtener_nombre_archivo(My.Settings.RFCEmisor, serie, folio) & ".pdf"

            Finally
                If Not objEmpresa Is Nothing Then
                    objEmpresa.Dispose()
                End If
            End Try


            Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Try
                Dim dtbFolioActual As New DataTable()
                Dim strSQLFolio As String = ""
                ' The comprobante is matched by series and folio only; empresaID is used for the
                ' header data but not in this filter.
                strSQLFolio = "SELECT cli_rfc, cli_razonsocial, cfdi_serie, cfdi_folio, cfdi_fecha, cfdi_archivoxml, cfdi_uuid, cfdi_total FROM top_cfd, cat_clientes WHERE cfdi_clienteID = cli_ID AND cfdi_serie='" & Replace(serie, "'", "''") & "' AND cfdi_folio = '" & Replace(folio, "'", "''") & "'"
                dtbFolioActual = conBD.consultar_tabla(strSQLFolio)

                If dtbFolioActual.Rows.Count > 0 Then
                    Dim timStap As String = buscar_valor_XML_en_Cadena(dtbFolioActual(0).Item("cfdi_archivoxml").ToString, "FechaTimbrado", "TimbreFiscalDigital")
                    Dim timSig As String = buscar_valor_XML_en_Cadena(dtbFolioActual(0).Item("cfdi_archivoxml").ToString, "selloSAT", "TimbreFiscalDigital")
                    ' CDate throws when FechaTimbrado is absent ('Valor no encontrado'), which
                    ' ends in the Catch with no PDF and an empty return.
                    dsAcuse.Tables("Acuse").Rows.Add(New Object() {My.Settings.RFCEmisor, CDate(timStap).ToString("U", System.Globalization.CultureInfo.CreateSpecificCulture("es-ES")), timSig})

                    If dtbFolioActual(0).Item("cfdi_UUID").ToString <> "" Then
                        dsAcuse.Tables("Folios").Rows.Add(New Object() {dtbFolioActual(0).Item("cfdi_uuid").ToString, dtbFolioActual(0).Item("cfdi_serie").ToString, dtbFolioActual(0).Item("cfdi_folio").ToString, CDate(dtbFolioActual(0).Item("cfdi_fecha").ToString).ToString("U", System.Globalization.CultureInfo.CreateSpecificCulture("es-ES")), dtbFolioActual(0).Item("cfdi_total").ToString, dtbFolioActual(0).Item("cli_rfc").ToString, dtbFolioActual(0).Item("cli_razonsocial").ToString, estado})
                    Else
                        dsAcuse.Tables("Folios").Rows.Add(New Object() {dtbFolioActual(0).Item("cfdi_uuid").ToString, dtbFolioActual(0).Item("cfdi_serie").ToString, dtbFolioActual(0).Item("cfdi_folio").ToString, CDate(dtbFolioActual(0).Item("cfdi_fecha").ToString).ToString("U", System.Globalization.CultureInfo.CreateSpecificCulture("es-ES")), dtbFolioActual(0).Item("cfdi_total").ToString, dtbFolioActual(0).Item("cli_rfc").ToString, dtbFolioActual(0).Item("cli_razonsocial").ToString, estado})
                    End If
                Else
                    _strMensajeDeError = "No se pudo encontrar este comprobante en su base de datos"
                End If

            Finally
                If Not conBD Is Nothing Then
                    conBD.Dispose()
                End If
            End Try


            objReporte.Load(Application.StartupPath & "\reportes\rptAcuseCancelacion.rpt")
            objReporte.SetDataSource(dsAcuse)

            Dim optionsObj As New CrystalDecisions.Shared.ExportOptions()
            Dim optionsDiskFileObj As CrystalDecisions.Shared.DiskFileDestinationOptions

            optionsDiskFileObj = CrystalDecisions.Shared.ExportOptions.CreateDiskFileDestinationOptions()

            optionsObj.ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
            optionsObj.ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile

            optionsDiskFileObj.DiskFileName = rutaAcuse
            optionsObj.ExportDestinationOptions = optionsDiskFileObj

            objReporte.Export(optionsObj)
            objReporte.Close()
            objReporte.Dispose()
            optionsObj = Nothing

            pdfAcuse = rutaAcuse

        Catch ex As Exception
            _strMensajeDeError = "Error al generar el PDF del acuse de cancelación. " & ex.Message
        End Try

        Return pdfAcuse

    End Function

#End Region

#Region "Funciones de manipulación de comprobante "

    ''' <summary>
    ''' Returns that many spaces, or an empty string for zero or negative counts; the ticket layout
    ''' relies on the negative case when a value is wider than its column.
    ''' </summary>
    Private Function Espacios(ByVal numero_espacios As Integer) As String
        Dim espacios_ As String = ""
        If numero_espacios > -1 Then
            espacios_ = espacios_.PadLeft(numero_espacios, " ")
        End If
        Return espacios_
    End Function

    ''' <summary>
    ''' Cuts the text to maximo_caracteres; shorter text comes back unchanged.
    ''' </summary>
    Private Function corta_cadena(ByVal cadena_texto As String, ByVal maximo_caracteres As Integer) As String
        If cadena_texto.Length > maximo_caracteres Then
            Return cadena_texto.Substring(0, maximo_caracteres)
        Else
            Return cadena_texto
        End If
    End Function

#End Region

    ''' <summary>
    ''' RFC_serie_folio base name shared by the XML, PDF and acuse files; an empty series gives a
    ''' double underscore between RFC and folio.
    ''' </summary>
    Public Function obtener_nombre_archivo(ByVal rfcEmisor As String, ByVal serie As String, ByVal folio As String) As String
        Return rfcEmisor & "_" & serie & "_" & folio
    End Function

    ''' <summary>
    ''' Joins the Regimen values of OF_REGIMEN with ', ' in row order; no rows give an empty string.
    ''' </summary>
    Public Function obtener_regimen_fiscal() As String
        Dim regimen As String = ""

        'Carga de regimenes fiscales
        Dim consec As Integer
        For consec = 0 To _dtsComprobante.Tables("OF_REGIMEN").Rows.Count - 1
            regimen = regimen & _dtsComprobante.Tables("OF_REGIMEN").Rows(consec).Item("Regimen").ToString
            If consec < _dtsComprobante.Tables("OF_REGIMEN").Rows.Count - 1 Then
                regimen = regimen & ", "
            End If
        Next

        Return regimen
    End Function


    ''' <summary>
    ''' Reads a certificate file into a one-row table of text fields. The row holds the validity
    ''' dates as yyyy/MM/dd HH:mm:ss (raw text when they don't parse), the serial, the RFC from the
    ''' subject, the FIEL or SELLO type and the Base64 raw certificate. On any error a dialog is
    ''' shown and the partly filled row is returned.
    ''' </summary>
    Public Function LeerCertificado(ByVal fileName As String) As DataRow
        Dim dtIngreso As New DataTable
        Dim x509 As New Security.Cryptography.X509Certificates.X509Certificate
        Dim drIngreso As DataRow
        Dim strElementosSerial As String = String.Empty
        dtIngreso.Columns.Add("Numero")
        dtIngreso.Columns.Add("VDesde")
        dtIngreso.Columns.Add("VHasta")
        dtIngreso.Columns.Add("Certificado")
        dtIngreso.Columns.Add("RFC")
        dtIngreso.Columns.Add("Tipo")
        drIngreso = dtIngreso.NewRow
        Try
            x509 = Security.Cryptography.X509Certificates.X509Certificate.CreateFromCertFile(fileName)
            Try
                drIngreso("VDesde") = Date.Parse(x509.GetEffectiveDateString).ToString("yyyy/MM/dd HH:mm:ss")
                drIngreso("VHasta") = Date.Parse(x509.GetExpirationDateString).ToString("yyyy/MM/dd HH:mm:ss")
            Catch
                drIngreso("VDesde") = x509.GetEffectiveDateString
                drIngreso("VHasta") = x509.GetExpirationDateString
            End Try
            Dim strSerial As String = x509.GetSerialNumberString
            ' Keeps only the characters at even positions of the serial text, so A1B2 gives 12. i
            ' / 2 equals CLng(i / 2) only for even i, since an odd i leaves a .5 fraction.
            For i As Integer = 1 To Len(x509.GetSerialNumberString)
                If (i / 2) = CLng(i / 2) Then
                    strElementosSerial = strElementosSerial & Mid(x509.GetSerialNumberString, i, 1)
                End If
            Next
            ' The pattern is three or four letters, six digits and three closing characters,
            ' searched from the OID.2.5.4.45= entry of the subject. No match leaves an empty
            ' string.
            Dim r As New Regex("[A-ZÑ&]{3,4}[0-9]{2}[0-1][0-9][0-3][0-9][A-Z0-9][A-Z0-9][0-9A]")
            Dim m As Match = r.Match(x509.Subject, x509.Subject.IndexOf("OID.2.5.4.45="))
            drIngreso("RFC") = m.Value.ToString

            ' A subject with no OU= is classed as FIEL, and any subject containing OU= as SELLO.
            If x509.Subject.IndexOf("OU=") < 0 Then
                drIngreso("Tipo") = "FIEL"
            Else
                drIngreso("Tipo") = "SELLO"
            End If

            drIngreso("Numero") = strElementosSerial
            drIngreso("Certificado") = Convert.ToBase64String(x509.GetRawCertData())
            Return drIngreso
        Catch ex As Exception
            MessageBoxes.Show("Ocurrió un error al leer el certificado." & vbNewLine & "Certificado no válido. " & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return drIngreso
        Finally
            dtIngreso.Dispose()
            drIngreso = Nothing
            x509 = Nothing
            strElementosSerial = Nothing
            GC.Collect()
        End Try

    End Function

    ''' <summary>
    ''' Returns True at once for TipoDesarrollo 4 and above. Otherwise Licencia.lic must exist next
    ''' to the executable and FechaInicio must be set. The licence counts as expired when
    ''' FechaVencimiento is earlier than either now or fechaActual. Without the file the result is
    ''' False whichever answer the user gives; Yes also opens the site in the shell.
    ''' </summary>
    Private Function licencia_valida(ByVal fechaActual As Date) As Boolean


        If My.Settings.TipoDesarrollo < 4 Then

            If IO.File.Exists(My.Application.Info.DirectoryPath & "\Licencia.lic") = True And Not My.Settings.FechaInicio Is Nothing Then

                Dim validez As Boolean
                Dim vencido As Boolean

                Dim objetoActualFechaVigencia As Date

                ' validez is True when the expiry date has already passed, so both flags mean
                ' expired despite their names.
                validez = CDate(My.Settings.FechaVencimiento).CompareTo(DateTime.Now) < 0

                objetoActualFechaVigencia = CDate(My.Settings.FechaVencimiento)
                vencido = objetoActualFechaVigencia.CompareTo(fechaActual) < 0

                If validez = True Or vencido = True Then
                    MessageBoxes.Show("Su licencia ha expirado contacte al departamento de Ventas de DalneBex.")
                    licencia_valida = False
                Else
                    licencia_valida = True
                End If
            Else
                If MessageBoxes.Show("Usted no cuenta con una licencia para este proceso." & vbNewLine & "¿Deséa conseguir una licencia por internet?", "Licencia no encontrada", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then

                    Dim pr As New Process
                    With pr
                        .StartInfo.FileName = "http://www.proveedor.example"
                        .Start()
                    End With
                    licencia_valida = False
                    pr.Dispose()
                    GC.Collect()
                End If
            End If
        Else
            Return True
        End If


        GC.Collect()
    End Function

    ''' <summary>
    ''' Returns True when LlavePrivada opens the key with the password without reporting an error.
    ''' An exception shows a dialog, and the function then returns its default False.
    ''' </summary>
    Public Function validar_llave(ByVal rutallave As String, ByVal pass As String) As Boolean
        Try
            Dim objLlave As New RVCertificados.LlavePrivada(rutallave, pass)
            Dim validar As Boolean = False
            validar = objLlave.MensajeDeError = ""
            objLlave = Nothing

            Return validar
        Catch ex As Exception
            MessageBoxes.Show("Es posible que necesite instalar Visual C++ Redistribuible 2010." & vbNewLine & ex.Message, "Error al validar la contraseña", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Loads the certificate, then the key, then pairs them. The first step that reports an error
    ''' ends with False and its text in _strMensajeDeError. A missing key file gives False with its
    ''' own message.
    ''' </summary>
    Public Function validar_certificado_y_llave(ByVal ruta_certificado As String, ByVal ruta_archivo_key As String, ByVal password As String) As Boolean
        If IO.File.Exists(ruta_archivo_key) Then
            Try
                Dim clsCertificado As New RVCertificados.Certificado
                Dim clsLlave As New RVCertificados.LlavePrivada
                clsCertificado.cargarCertificado(ruta_certificado)
                If clsCertificado.MensajeDeError <> "" Then
                    _strMensajeDeError = clsCertificado.MensajeDeError
                    Return False
                End If
                clsLlave.cargarLlave(ruta_archivo_key, password)
                If clsLlave.MensajeDeError <> "" Then
                    _strMensajeDeError = clsLlave.MensajeDeError
                    Return False
                End If
                clsCertificado.cargarLlavePrivada(clsLlave)
                _strMensajeDeError = clsCertificado.MensajeDeError
                validar_certificado_y_llave = clsCertificado.MensajeDeError = ""
            Catch ex As Exception
                validar_certificado_y_llave = False
                _strMensajeDeError = ex.Message
            End Try
            GC.Collect()
        Else
            _strMensajeDeError = "El archivo llave no existe"
        End If
    End Function

    ''' <summary>
    ''' Renders a stored comprobante to PDF. When the file exists and sobreescribir is False, it
    ''' returns False without doing anything. Nómina 1.2 XML goes to the remote renderer through
    ''' exportarPDFSW; other XML is written to tmp.xml, loaded into GeneraPDF, completed by
    ''' obtener_factura and rendered with the report path it returns.
    ''' </summary>
    Public Function exportar_pdf(ByVal sucursal As Integer, ByVal serie As String, ByVal folio As String, ByVal rutaPDF As String, ByVal sobreescribir As Boolean) As Boolean
        If IO.File.Exists(rutaPDF) = False Or sobreescribir = True Then

            Dim claseEmpresa As New clsEmpresas
            Dim classGeneraPDF As New GeneraPDF.GeneraPDF
            Dim rutaRPT As String = Application.StartupPath & "\reportes\rptVisor.rpt"
            Dim rutaXML As String = Application.StartupPath & "\tmp.xml"

            Try

                claseEmpresa.obtener_datos(sucursal)
                classGeneraPDF._Logo_PDF = claseEmpresa.archivologo
                Dim strXML As String = obtener_xml_comprobante(sucursal, serie, folio)
                ' MoverTimbre runs before both render paths, so each receives the stamp element
                ' placed after the Complemento block.
                strXML = MoverTimbre(strXML)
                Dim estatus_comprobante As Boolean = obtener_estatus_comprobante(sucursal, serie, folio)

                If strXML <> "" Then
                    'Verificar si es una nómina. Si es nómina se utiliza el SW de Timbrado.
                    If strXML.Contains("<nomina12:Nomina") = True Then
                        If rutaPDF = "" Then
                            ' An empty rutaPDF uses today's date folder on this path, while the
                            ' other path uses the comprobante's own date.
                            rutaPDF = crear_carpetas(claseEmpresa.carpetapdf, Now) & "\" & obtener_nombre_archivo(My.Settings.RFCEmisor, serie, folio) & ".pdf"
                        End If
                        Dim strObservacionPDF As String = obtener_observacion(sucursal, serie, folio)
                        ' Errors on this path are left in clsConfiguracion._MensajeError rather
                        ' than in _strMensajeDeError.
                        exportar_pdf = exportarPDFSW(claseEmpresa, estatus_comprobante, strXML, rutaPDF, strObservacionPDF)
                        classGeneraPDF.Dispose()
                        claseEmpresa.Dispose()
                        Exit Function
                    Else

                        ' tmp.xml in the startup folder is the working copy for rendering, and it
                        ' is deleted once genera_PDF returns without an exception.
                        classGeneraPDF.guardar_archivo_xml(strXML, rutaXML)

                        Dim reporte As String
                        classGeneraPDF.Leer_XML(rutaXML)
                        reporte = obtener_factura(classGeneraPDF, sucursal, serie, folio)
                        ' Complement-specific reports apply only when no template path came back.
                        ' The checks run in order and the last matching complement wins, so a
                        ' comprobante with Divisas and LeyendasFiscales rows uses
                        ' rptLeyendasFiscales.
                        If reporte = "" Then
                            If classGeneraPDF._Archivo_dataset.Tables("Aerolineas").Rows.Count > 0 Then
                                reporte = Application.StartupPath & "\reportes\rptAerolineas.rpt"
                            End If

                            If classGeneraPDF._Archivo_dataset.Tables("TuristaPasajeroExtranjero").Rows.Count > 0 Then
                                reporte = Application.StartupPath & "\reportes\rptTuristaPasajeroExtranjero.rpt"
                            End If
                            If classGeneraPDF._Archivo_dataset.Tables("CFDIRegistro").Rows.Count > 0 Then
                                reporte = Application.StartupPath & "\reportes\rptFolio.rpt"
                            End If
                            If classGeneraPDF._Archivo_dataset.Tables("Divisas").Rows.Count > 0 Then
                                reporte = Application.StartupPath & "\reportes\rptDivisas.rpt"
                            End If
                            If classGeneraPDF._Archivo_dataset.Tables("ConsumoDeCombustibles").Rows.Count > 0 Then
                                reporte = Application.StartupPath & "\reportes\rptConsumoDeCombustibles.rpt"
                            End If
                            If classGeneraPDF._Archivo_dataset.Tables("LeyendasFiscales").Rows.Count > 0 Then
                                reporte = Application.StartupPath & "\reportes\rptLeyendasFiscales.rpt"
                            End If
                        End If
                        If My.Settings.TipoVersion = 1 Then classGeneraPDF._Gratuito = True
                        ' CDate on the Comprobante fecha picks the date folder, and the name uses
                        ' the configured emitter RFC, not the RFC inside the XML.
                        Dim rutaPDFObtenida As String = crear_carpetas(claseEmpresa.carpetapdf, CDate(classGeneraPDF._Archivo_dataset.Tables("comprobante").Rows(0).Item("fecha").ToString)) & "\" & obtener_nombre_archivo(My.Settings.RFCEmisor, serie, folio) & ".pdf"
                        If rutaPDF = "" Then rutaPDF = rutaPDFObtenida
                        classGeneraPDF._Numero_Decimales = My.Settings.NumDecimales
                        classGeneraPDF.genera_PDF(rutaXML, IO.Path.GetDirectoryName(rutaPDF), IO.Path.GetFileName(rutaPDF), reporte, estatus_comprobante)

                        If classGeneraPDF._MensajeError <> "" Then
                            ' This particular null-url message from GeneraPDF counts as success
                            ' and clears the error.
                            If classGeneraPDF._MensajeError <> "El valor no puede ser nulo." & vbNewLine & "Nombre del parámetro: url" Then
                                exportar_pdf = False
                                _strMensajeDeError = classGeneraPDF._MensajeError
                            Else
                                exportar_pdf = True
                                _strMensajeDeError = ""
                            End If
                        Else
                            exportar_pdf = True
                            _strMensajeDeError = ""
                        End If
                        IO.File.Delete(rutaXML)
                    End If
                Else
                    exportar_pdf = False
                    _strMensajeDeError = "Error al exportar PDF. El comprobante no tiene archivo XML"
                End If

                classGeneraPDF.Dispose()
                claseEmpresa.Dispose()
            Catch ex As Exception
                exportar_pdf = False
                _strMensajeDeError = "Error al exportar PDF." & ex.Message
            End Try
        End If
    End Function

    ''' <summary>
    ''' Moves the first self-closing tfd:TimbreFiscalDigital element to just after
    ''' &lt;/cfdi:Complemento&gt;, so &lt;cfdi:Complemento&gt;&lt;tfd:TimbreFiscalDigital
    ''' .../&gt;&lt;/cfdi:Complemento&gt; becomes
    ''' &lt;cfdi:Complemento&gt;&lt;/cfdi:Complemento&gt;&lt;tfd:TimbreFiscalDigital .../&gt;. The
    ''' element ends at the first '/&gt;' after its start, so it must have no child elements. XML
    ''' without the element comes back unchanged.
    ''' </summary>
    Private Function MoverTimbre(ByVal Xml As String) As String
        Dim inicio As Integer = Xml.IndexOf("<tfd:TimbreFiscalDigital")
        If inicio > -1 Then
            Dim fin As Integer = Xml.IndexOf("/>", inicio) + 2
            Dim timbre As String
            timbre = Xml.Substring(inicio, fin - inicio)
            Xml = Xml.Replace(timbre, "")
            Xml = Xml.Replace("</cfdi:Complemento>", "</cfdi:Complemento>" & timbre)
            Return Xml
        Else
            Return Xml
        End If
    End Function

    ''' <summary>
    ''' Prints a stored comprobante on the named printer. Nómina 1.2 XML is rendered remotely to
    ''' temp.pdf and printed through the shell after the printer is made the Windows default. Other
    ''' XML prints as a thermal ticket when ticket is True, or as the full report otherwise. The
    ''' function returns True only when the chosen path reports no error.
    ''' </summary>
    Public Function imprimir(ByVal sucursal As Integer, ByVal serie As String, ByVal folio As String, ByVal impresora As String, ByVal ticket As Boolean) As Boolean
        Dim claseEmpresa As New clsEmpresas
        Dim classGeneraPDF As New GeneraPDF.GeneraPDF
        Dim rutaRPT As String = Application.StartupPath & "\reportes\rptVisor.rpt"
        Dim rutaXML As String = Application.StartupPath & "\tmp.xml"

        Try
            claseEmpresa.obtener_datos(sucursal)
            classGeneraPDF._Logo_PDF = claseEmpresa.archivologo
            Dim strXML As String = obtener_xml_comprobante(sucursal, serie, folio)
            strXML = MoverTimbre(strXML)
            If strXML <> "" Then
                'Verificar si es una nómina. Si es nómina se utiliza el SW de Timbrado.
                If strXML.Contains("<nomina12:Nomina") = True Then
                    ' The shell print verb uses the default printer, so the target is made the
                    ' default first, and the earlier default is not restored afterwards.
                    SetDefaultPrinter(impresora)
                    IO.File.Delete(Application.StartupPath & "\temp.pdf")
                    Dim strObservacionPDF As String = obtener_observacion(sucursal, serie, folio)
                    'Para exportar e imprimir no hay opción de duplicando, el TRUE únicamente importa en la exportación del PDF y No tiene efecto en la impresión
                    exportarPDFSW(claseEmpresa, False, strXML, Application.StartupPath & "\temp.pdf", strObservacionPDF)
                    ' On this path imprimir returns the result of PrintPDFFile.
                    imprimir = PrintPDFFile(Application.StartupPath & "\temp.pdf")
                    classGeneraPDF.Dispose()
                    claseEmpresa.Dispose()
                    Exit Function
                Else
                    classGeneraPDF.guardar_archivo_xml(strXML, rutaXML)
                    Dim reporte As String
                    classGeneraPDF.Leer_XML(rutaXML)
                    reporte = obtener_factura(classGeneraPDF, sucursal, serie, folio)

                    If classGeneraPDF._MensajeError = "" Then
                        Dim prodSettings As New Printing.PrinterSettings
                        prodSettings.PrinterName = impresora

                        Dim pageSettings As New Printing.PageSettings(prodSettings)
                        If My.Settings.TipoVersion = 1 Then classGeneraPDF._Gratuito = True
                        classGeneraPDF._Numero_Decimales = My.Settings.NumDecimales
                        If ticket Then

                            ' Thermal tickets get the observation as plain text; the RTF is
                            ' converted in place in the dataset.
                            classGeneraPDF._Archivo_dataset.Tables("Observaciones").Rows(0)("Observacion") = RTFtoPlainText(classGeneraPDF._Archivo_dataset.Tables("Observaciones").Rows(0)("Observacion").ToString)
                            ' The older builder, imprimir_ticket, runs when TICKET_ANTIGUO or
                            ' TicketViejo is set and reports errors in _strMensajeDeError; after
                            ' either builder, GeneraPDF._MensajeError is also checked.
                            If CBool(clsConfiguracion.LeerVariable("TICKET_ANTIGUO")) Or My.Settings.TicketViejo Then
                                classGeneraPDF.configuraDatasetMaestro(rutaXML)
                                imprimir_ticket(classGeneraPDF, impresora)
                            Else
                                classGeneraPDF.Imprimir_Ticket(rutaXML, impresora)
                            End If
                            If _strMensajeDeError <> "" Then
                                MessageBoxes.Show(_strMensajeDeError, "Error al imprimir el ticket", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ElseIf classGeneraPDF._MensajeError = "" Then
                                imprimir = True
                            End If
                        Else
                            ' The full report prints with the status from
                            ' obtener_estatus_comprobante, the same value exportar_pdf uses for
                            ' the PDF.
                            classGeneraPDF.Imprimiendo_genera_PDF(prodSettings, pageSettings, rutaXML, reporte, obtener_estatus_comprobante(sucursal, serie, folio))

                            If classGeneraPDF._MensajeError <> "" Then
                                imprimir = False
                                _strMensajeDeError = classGeneraPDF._MensajeError
                            Else
                                imprimir = True
                                _strMensajeDeError = ""
                            End If

                            IO.File.Delete(rutaXML)
                        End If
                    End If
                End If
            Else
                imprimir = False
                _strMensajeDeError = "Error al exportar PDF. El comprobante no tiene archivo XML"
            End If

            classGeneraPDF.Dispose()
            claseEmpresa.Dispose()

        Catch ex As Exception
            imprimir = False
            _strMensajeDeError = "Error al exportar PDF." & ex.Message
        End Try

    End Function

    ''' <summary>
    ''' Makes strPrinterName the Windows default through the WScript.Network COM object, then checks
    ''' the name with PrinterSettings.IsValid. An invalid name, or an exception, puts the previous
    ''' default back and returns False.
    ''' </summary>
    Private Function SetDefaultPrinter(ByVal strPrinterName As String) As Boolean
        Dim oPS As New System.Drawing.Printing.PrintDocument
        Dim strOldPrinter As String

        Dim WSHNetwork As Object

        Try
            ' Guardar la impresora predeterminada del sistema
            strOldPrinter = oPS.PrinterSettings.PrinterName

            ' The late-bound COM calls rely on Option Strict Off and on the Windows Script Host
            ' object being registered.
            WSHNetwork = CreateObject("WScript.Network")

            ' Para windows XP y NT
            WSHNetwork.SetDefaultPrinter(strPrinterName)

            ' Actualizamos la instancia actual del control printdocument
            oPS.PrinterSettings.PrinterName = strPrinterName

            ' Validamos si la impresora pasó a formar parte de las impresoras preferidas
            If oPS.PrinterSettings.IsValid = True Then
                SetDefaultPrinter = True
            Else
                WSHNetwork.SetDefaultPrinter(strOldPrinter)
                SetDefaultPrinter = False
            End If
        Catch exc As Exception
            WSHNetwork.SetDefaultPrinter(strOldPrinter)
            SetDefaultPrinter = False
        Finally
            ' Cerramos el objeto
            WSHNetwork = Nothing
            oPS = Nothing
        End Try
    End Function


    ''' <summary>
    ''' Prints a file through the Print verb of its shell-associated application, waits until that
    ''' program is idle, then closes its main window or kills it if it is not responding. True means
    ''' the process was started, not that printing finished.
    ''' </summary>
    Private Function PrintPDFFile(ByVal Archivo As String) As Boolean
        Try
            Dim oProcess As New Process()
            oProcess.StartInfo.FileName = Archivo
            oProcess.StartInfo.Verb = "Print"
            oProcess.StartInfo.UseShellExecute = True
            oProcess.Start()

            oProcess.WaitForInputIdle()
            If oProcess.Responding = True Then
                oProcess.CloseMainWindow()
            Else
                oProcess.Kill()
            End If

            PrintPDFFile = True

        Catch ex As Exception
            PrintPDFFile = False
        End Try
    End Function

    ''' <summary>
    ''' Asks the stamping service to render a PDF from the Base64 XML with the company logo bytes
    ''' (Nothing when the file is missing), phone, e-mail, observation and the negated status.
    ''' Estado 0 writes the returned bytes to rutaPDF. Failures return False with the reason in
    ''' clsConfiguracion._MensajeError, which enviar_comprobante appends to its message.
    ''' </summary>
    Private Function exportarPDFSW(ByVal claseEmpresa As clsEmpresas, ByVal estatus As Boolean, ByVal strXML As String, ByVal rutaPDF As String, ByVal Observacion As String) As Boolean
        Dim StructPDF As New Timbrado.StructPDF
        Dim Logo As Byte()

        Dim clsPDF As New Timbrado.Service1
        If IO.File.Exists(claseEmpresa.archivologo) = True Then
            Logo = IO.File.ReadAllBytes(claseEmpresa.archivologo)
        End If

        StructPDF = clsPDF.GeneraPdfCfdi(Logo, claseEmpresa.telefono, claseEmpresa.correo, Not estatus, 13, Observacion, False, EncodeBase64(strXML))
        If StructPDF.Estado = 0 Then
            Try
                IO.File.WriteAllBytes(rutaPDF, StructPDF.Archivo)
                Return True
            Catch ex As Exception
                clsConfiguracion._MensajeError = ex.Message
                Return False
            End Try
        Else
            clsConfiguracion._MensajeError = StructPDF.Descripcion
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds and prints a 40-character-wide thermal ticket from a GeneraPDF dataset already loaded
    ''' from the XML. The ticket carries the emitter, receptor, concepts, totals, CFDI and SAT stamp
    ''' data, a QR code and the legends. It runs only while _strMensajeDeError is empty, and
    ''' failures are reported there.
    ''' </summary>
    Public Sub imprimir_ticket(ByVal objGeneraPDF As GeneraPDF.GeneraPDF, ByVal nombre_impresora As String)
        Dim objTicket As New Ticket_Termico.clsTicket
        Dim bytesQr As Byte()
        Dim QrCode As String = ""

        Try
            Dim serie As String = ""
            ' Serie, folio, total and fecha are read only when the column exists, and default to
            ' empty otherwise.
            If objGeneraPDF._Archivo_dataset.Tables("Comprobante").Columns.Contains("serie") = True Then
                serie = objGeneraPDF._Archivo_dataset.Tables("Comprobante").Rows(0)("serie").ToString
            End If
            Dim folio As String = ""
            If objGeneraPDF._Archivo_dataset.Tables("Comprobante").Columns.Contains("folio") = True Then
                folio = objGeneraPDF._Archivo_dataset.Tables("Comprobante").Rows(0)("folio").ToString
            End If
            Dim total As String = ""
            If objGeneraPDF._Archivo_dataset.Tables("Comprobante").Columns.Contains("total") = True Then
                total = objGeneraPDF._Archivo_dataset.Tables("Comprobante").Rows(0)("total").ToString
            End If
            Dim fechaEmision As String = ""
            If objGeneraPDF._Archivo_dataset.Tables("Comprobante").Columns.Contains("fecha") = True Then
                fechaEmision = objGeneraPDF._Archivo_dataset.Tables("Comprobante").Rows(0)("fecha").ToString
            End If
            Dim UUID As String = objGeneraPDF._UUID

            If _strMensajeDeError = "" Then

                ' The QR text uses the same ?re=&rr=&tt=&id= query layout that verificaVigenciaXML
                ' sends to the SAT, with the total passed through the 0000000000.000000 pattern.
                QrCode = "?re=" & My.Settings.RFCEmisor & "&rr=" & objGeneraPDF._Archivo_dataset.Tables("Receptor").Rows(0)("rfc").ToString.Trim & "&tt=" & Format(total, "0000000000.000000") & "&id=" & UUID

                ' 200 is passed as the fixed QR size in ConvertirQrCode.
                bytesQr = ConvertirQrCode(QrCode, 200)

                objTicket.QrCode = Image.FromStream(New IO.MemoryStream(bytesQr))

                Dim clsEmpresa As New clsEmpresas
                ' Logo and address come from the company in My.Settings.EmpresaID, not from the
                ' comprobante's branch.
                clsEmpresa.obtener_datos(My.Settings.EmpresaID)
                Try
                    ' The logo is scaled to 150 by 120. A missing or unreadable file only shows a
                    ' dialog, and the ticket goes on without it.
                    objTicket.HeaderImage = New System.Drawing.Bitmap(New System.Drawing.Bitmap(clsEmpresa.archivologo), 150, 120)
                Catch ex As Exception
                    MessageBoxes.Show("No se podrá visualizar el logo", "Logo no encontrado", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                With clsEmpresa

                    objTicket.AgregarLinea(.nombrecomercial, 8, FontStyle.Bold)
                    objTicket.AgregarLinea(.nombre, 8, FontStyle.Regular)
                    '--------- DETALLES DEL EMISOR-----------
                    objTicket.AgregarLinea("RFC emisor: " & My.Settings.RFCEmisor, 8, FontStyle.Bold)
                    objTicket.AgregarLinea("Teléfono: " & .telefono, 8, FontStyle.Regular)
                    objTicket.AgregarLinea("Régimen fiscal del emisor:", 8, FontStyle.Bold)
                    objTicket.AgregarLinea(objGeneraPDF._Archivo_dataset.Tables("Regimen").Rows(0)(0).ToString, 8, FontStyle.Regular)

                    objTicket.AgregarLinea("Domicilio Fiscal:", 8, FontStyle.Bold)
                    objTicket.AgregarLinea(.calle & " " & .noexterior & " " & .nointerior & " col. " & .colonia & " CP " & .codigopostal & " " & .estado & ", " & .municipio, 8, FontStyle.Regular)

                End With
                objTicket.AgregarLinea("", 8, FontStyle.Regular)
                objTicket.AgregarLinea(My.Settings.EmpresaID & "-" & serie & "-" & folio & " Ticket # 1", 8, FontStyle.Regular)
                objTicket.AgregarLinea("Fecha y hora de emisión:", 8, FontStyle.Bold)
                ' fechaEmision is expected in the form yyyy-MM-ddTHH:mm:ss, and characters 11 to
                ' 18 give its HH:mm:ss part.
                objTicket.AgregarLinea(CDate(fechaEmision).ToShortDateString & " " & fechaEmision.Substring(11, 8), 8, FontStyle.Regular)

                objTicket.AgregarLinea("--------- Datos del cliente -----------", 8, FontStyle.Bold)
                With objGeneraPDF._Archivo_dataset.Tables("Receptor").Rows(0)
                    objTicket.AgregarLinea("Razón social: " & .Item("nombre").ToString, 8, FontStyle.Regular)
                    objTicket.AgregarLinea("RFC receptor: " & .Item("rfc").ToString, 8, FontStyle.Bold)
                    objTicket.AgregarLinea("Dirección: " & .Item("calle").ToString & ", " & .Item("noExterior").ToString & " " & .Item("noInterior").ToString & .Item("colonia").ToString & " CP: " & .Item("codigoPostal").ToString, 8, FontStyle.Regular)
                    objTicket.AgregarLinea(.Item("estado").ToString & ", " & .Item("municipio").ToString, 8, FontStyle.Regular)
                End With
                objTicket.AgregarLinea("------------- Detalles ----------------", 8, FontStyle.Bold)
                objTicket.AgregarLinea(objGeneraPDF._Archivo_dataset.Tables("Observaciones").Rows(0)("Observacion").ToString.Replace(vbNewLine, vbCr), 8, FontStyle.Regular)
                objTicket.AgregarLinea("", 8, FontStyle.Regular)
                objTicket.AgregarLinea("----------------------------------------", 8, FontStyle.Regular)
                objTicket.AgregarLinea("Cant Unidad  No.Id/Desc. Precio Importe", 8, FontStyle.Bold)
                objTicket.AgregarLinea("----------------------------------------", 8, FontStyle.Regular)
                ' Each concept line packs the quantity into 4 columns, the unit into 8, the
                ' identifier into 10, and the price and amount right-aligned in 8 each. A quantity
                ' of 2 is followed by three pad spaces and a separator. Values wider than their
                ' column push the rest to the right, since Espacios returns nothing for negative
                ' counts.
                For Each dtrConcepto As DataRow In objGeneraPDF._Archivo_dataset.Tables("Conceptos").Rows
                    objTicket.AgregarLinea(dtrConcepto.Item("cantidad").ToString & _
                                           Espacios(4 - dtrConcepto.Item("cantidad").ToString.Length) & " " & _
                                           corta_cadena(dtrConcepto.Item("unidad").ToString.Trim, 8) & _
                                           Espacios(8 - dtrConcepto.Item("unidad").ToString.Trim.Length) & _
                                           corta_cadena(dtrConcepto.Item("noIdentificacion").ToString.Trim, 10) & _
                                           Espacios(10 - dtrConcepto.Item("noIdentificacion").ToString.Trim.Length) & " " & _
                                           Espacios(8 - Format(dtrConcepto.Item("valorUnitario"), "##,##0.00").Length) & _
                                           Format(dtrConcepto.Item("valorUnitario"), "##,##0.00") & _
                                           Espacios(8 - Format(dtrConcepto.Item("importeConcepto"), "##,##0.00").Length) & _
                                           Format(dtrConcepto.Item("importeConcepto"), "##,##0.00"), 8, FontStyle.Regular)
                    objTicket.AgregarLinea(dtrConcepto.Item("descripcion").ToString.Replace(vbNewLine, vbCr), 8, FontStyle.Regular)

                Next

                objTicket.AgregarLinea("", 8, FontStyle.Regular)
                objTicket.AgregarLinea("========================================", 8, FontStyle.Regular)
                With objGeneraPDF._Archivo_dataset.Tables("Comprobante").Rows(0)
                    ' Label plus padding fills 40 characters: 'Subtotal: ' is 10 wide plus 30,
                    ' 'Descuento: ' 11 plus 29, 'IVA: ' 5 plus 35 and 'Total: ' 7 plus 33.
                    objTicket.AgregarLinea("Subtotal: " & Espacios(30 - FormatCurrency(.Item("subTotal")).ToString.Length) & FormatCurrency(.Item("subTotal")), 8, FontStyle.Regular)
                    If Not .Item("descuento").ToString = "" Then
                        objTicket.AgregarLinea("Descuento: " & Espacios(29 - FormatCurrency(.Item("descuento")).ToString.Length) & FormatCurrency(.Item("descuento")), 8, FontStyle.Regular)
                    End If

                    objTicket.AgregarLinea("IVA: " & Espacios(35 - FormatCurrency(objGeneraPDF._Archivo_dataset.Tables("TimbreFiscal").Rows(0)("importeIVATrasladado")).ToString.Length) & FormatCurrency(objGeneraPDF._Archivo_dataset.Tables("TimbreFiscal").Rows(0)("importeIVATrasladado").ToString), 8, FontStyle.Regular)
                    objTicket.AgregarLinea("Total: " & Espacios(33 - FormatCurrency(.Item("total")).ToString.Length) & FormatCurrency(.Item("total")), 8, FontStyle.Regular)
                    objTicket.AgregarLinea("", 8, FontStyle.Regular)
                    ' Letras2 with currency 1 already wraps its text in parentheses, so the line
                    ' prints as *((... PESOS nn/100 M.N.))*.
                    objTicket.AgregarLinea("*(" & Letras2(.Item("total"), 1) & ")*", 8, FontStyle.Regular)
                    objTicket.AgregarLinea("", 8, FontStyle.Regular)
                    objTicket.AgregarLinea("-------------Datos del CFDI------------", 8, FontStyle.Bold)
                    objTicket.AgregarLinea("Método de pago:", 8, FontStyle.Bold)
                    objTicket.AgregarLinea(.Item("metodoDePago").ToString & " Num. " & .Item("NumCtaPago").ToString, 8, FontStyle.Regular)

                    objTicket.AgregarLinea("Forma de pago: ", 8, FontStyle.Bold)
                    objTicket.AgregarLinea(.Item("formaDePago").ToString, 8, FontStyle.Regular)

                    objTicket.AgregarLinea("No. Certificado del CFDI:", 8, FontStyle.Bold)
                    objTicket.AgregarLinea(.Item("noCertificado").ToString, 8, FontStyle.Regular)
                    objTicket.AgregarLinea("Sello digital del CFDI:", 8, FontStyle.Bold)
                    ' Seals and the original string print at font size 5; every other line prints
                    ' at 8.
                    objTicket.AgregarLinea(.Item("sello").ToString, 5, FontStyle.Regular)

                End With
                '*************************** TIMBRE ***************************
                With objGeneraPDF._Archivo_dataset.Tables("TimbreFiscal").Rows(0)
                    objTicket.AgregarLinea("Folio asignado por el SAT:", 8, FontStyle.Bold)
                    objTicket.AgregarLinea(.Item("UUID").ToString, 8, FontStyle.Regular)

                    objTicket.AgregarLinea("Sello digital del SAT:", 8, FontStyle.Bold)
                    objTicket.AgregarLinea(.Item("selloCFD").ToString, 5, FontStyle.Regular)

                    objTicket.AgregarLinea("No. Certificado del SAT:", 8, FontStyle.Bold)
                    objTicket.AgregarLinea(.Item("nocertificadosat").ToString, 8, FontStyle.Regular)

                    objTicket.AgregarLinea("Fecha de timbrado:", 8, FontStyle.Bold)
                    objTicket.AgregarLinea(.Item("fechatimbrado").ToString, 8, FontStyle.Regular)

                    objTicket.AgregarLinea("Cadena original de certificación SAT", 8, FontStyle.Bold)
                    objTicket.AgregarLinea(.Item("cadenaoriginal").ToString, 5, FontStyle.Regular)

                End With
                ' The place-of-issue block prints only when the XML has an Expedido row.
                If objGeneraPDF._Archivo_dataset.Tables("Expedido").Rows.Count > 0 Then
                    With objGeneraPDF._Archivo_dataset.Tables("Expedido").Rows(0)
                        objTicket.AgregarLinea("Lugar de expedición:", 8, FontStyle.Bold)
                        objTicket.AgregarLinea(.Item("estado").ToString & ", " & .Item("municipio").ToString, 8, FontStyle.Regular)
                        objTicket.AgregarLinea(.Item("calle").ToString & " " & .Item("noExterior").ToString & " " & .Item("noInterior").ToString & " CP: " & .Item("codigoPostal").ToString & " COLONIA: " & .Item("colonia").ToString, 8, FontStyle.Regular)
                    End With
                End If
                objTicket.AgregarLinea("", 8, FontStyle.Regular)
                objTicket.AgregarLinea("Gracias por su preferencia. Conserve el", 8, FontStyle.Regular)
                objTicket.AgregarLinea(" comprobante para cualquier aclaración", 8, FontStyle.Regular)
                objTicket.AgregarLinea(" Este documento es una representación", 8, FontStyle.Bold)
                objTicket.AgregarLinea("        impresa de un CFDI ", 8, FontStyle.Bold)
                objTicket.AgregarLinea("", 8, FontStyle.Regular)
                objTicket.AgregarLinea(objGeneraPDF._Archivo_dataset.Tables("Observaciones").Rows(0)("Leyenda").ToString, 8, FontStyle.Regular)

                objTicket.ImprimeTicketTermico(nombre_impresora)

            End If
            objTicket.Dispose()
            bytesQr = Nothing
        Catch ex As Exception
            _strMensajeDeError = ex.Message
        End Try
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Encodes text as a QR code with high error correction and renders it as PNG bytes, black on
    ''' white, at a fixed size of Densidad with no quiet zone. On failure it returns Nothing and
    ''' leaves the message in _strMensajeDeError; imprimir_ticket then fails when it builds the
    ''' image stream and ends in its Catch.
    ''' </summary>
    Public Function ConvertirQrCode(ByVal strQrCode As String, ByVal Densidad As Integer) As Byte()
        Dim tempConversion As IO.MemoryStream

        Try
            Dim qrEncoder As Gma.QrCodeNet.Encoding.QrEncoder
            Dim matrix As Gma.QrCodeNet.Encoding.QrCode
            Dim sizeCalc As Gma.QrCodeNet.Encoding.Windows.Render.ISizeCalculation
            Dim fgColor As System.Drawing.Color
            Dim bgColor As System.Drawing.Color
            sizeCalc = New Gma.QrCodeNet.Encoding.Windows.Render.FixedCodeSize(Densidad, Gma.QrCodeNet.Encoding.Windows.Render.QuietZoneModules.Zero)
            fgColor = System.Drawing.Color.Black
            bgColor = System.Drawing.Color.White

            qrEncoder = New Gma.QrCodeNet.Encoding.QrEncoder(Gma.QrCodeNet.Encoding.ErrorCorrectionLevel.H)
            matrix = New Gma.QrCodeNet.Encoding.QrCode()
            matrix = qrEncoder.Encode(strQrCode)

            Dim renderer As New Gma.QrCodeNet.Encoding.Windows.Render.GraphicsRenderer(sizeCalc, System.Drawing.Brushes.Black, System.Drawing.Brushes.White)
            tempConversion = New IO.MemoryStream
            renderer.WriteToStream(matrix.Matrix, System.Drawing.Imaging.ImageFormat.Png, tempConversion)

            Return tempConversion.ToArray

        Catch ex As Exception
            _strMensajeDeError = ex.Message
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Reads a whole file into a byte array sized from its length. Any error returns Nothing, or
    ''' the already allocated array if the failure came after allocation.
    ''' </summary>
    Public Function FileToBuffer(ByVal fileName As String) As Byte()
        Dim _bytes As Byte() = Nothing
        Try
            Dim _file As New IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read)
            ReDim _bytes(_file.Length - 1)
            _file.Read(_bytes, 0, _bytes.Length)
            _file.Dispose()
            _file.Close()
        Catch
        End Try

        Return _bytes
    End Function

    ''' <summary>
    ''' Converts through the Text of a RichTextBox; input that is not valid RTF comes back
    ''' unchanged.
    ''' </summary>
    Public Function RTFtoPlainText(ByVal textoRTF As String) As String
        Dim textoPlano As String = textoRTF
        Try
            Using richTextBox As New System.Windows.Forms.RichTextBox()
                richTextBox.Rtf = textoRTF
                textoPlano = richTextBox.Text
            End Using
        Catch
        End Try
        Return textoPlano
    End Function

    ''' <summary>
    ''' Completes a GeneraPDF already loaded with the XML using data kept only in the database: the
    ''' classification legend, retained IVA rates, company or branch header, the IEDU percentage
    ''' from the observation, and carta porte or construction-contract complements. It returns the
    ''' report template for the classification. The joined query needs matching client, bank and
    ''' classification rows, and Rows(0) is read before the count check, so a missing match throws.
    ''' </summary>
    Private Function obtener_factura(ByRef objGeneraPDF As GeneraPDF.GeneraPDF, ByVal sucursal As Integer, ByVal serie As String, ByVal folio As String) As String
        Dim clsEmpresa As New clsEmpresas
        Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim respuesta As String
        Dim dtbComprobanteFiscal As DataTable
        Dim sentencia As String
        Dim dtrComprobanteFiscal As DataRow
        Dim blnIdentadiosUsados As Boolean
        Dim strRespuestaCortaIdentificador As String
        Dim decPorcentajeIEDU As Double
        Dim strObsJson As String
        Dim objSucSpecific As clsSucursales

        clsEmpresa.obtener_datos(sucursal)

        sentencia = "SELECT * FROM top_cfd, cat_clasificacion, cat_clientes, cat_bancos where cfdi_clasificacionID = clas_ID and cfdi_clienteID= cli_ID and cfdi_bancoID = ban_ID and cfdi_empresaID = " & sucursal & " and cfdi_serie = '" & Replace(serie, "'", "''") & "' and cfdi_folio ='" & Replace(folio, "'", "''") & "'"
        dtbComprobanteFiscal = conBD.consultar_tabla(sentencia)
        ' leyenda_cfdi receives the scalar classification ID as text and builds its own query from
        ' it.
        respuesta = leyenda_cfdi(conBD.ejecutar_escalar("SELECT cfdi_clasificacionID FROM top_cfd WHERE cfdi_empresaID = " & sucursal & " AND cfdi_serie = '" & Replace(serie, "'", "''") & "' AND cfdi_folio = '" & Replace(folio, "'", "''") & "'"))
        obtener_tasas_impuestos_retenidos(objGeneraPDF, dtbComprobanteFiscal.Rows(0).Item("cfdi_ID").ToString)
        If dtbComprobanteFiscal.Rows.Count > 0 Then
            dtrComprobanteFiscal = dtbComprobanteFiscal.Rows(0)

            blnIdentadiosUsados = False
            strObsJson = ""
            strRespuestaCortaIdentificador = ""
            decPorcentajeIEDU = 0
            ' An observation that starts with [a|b|c] carries the IEDU percentage in its third
            ' field, so [x|y|5.5]texto gives 5.5. Text without ']', or with fewer than three
            ' fields, leaves 0, and TryParse also leaves 0 for a value that is not a number.
            If dtbComprobanteFiscal.Columns.Contains("cfdi_observacion") Then
                strObsJson = dtbComprobanteFiscal(0).Item("cfdi_observacion").ToString
                If strObsJson <> "" Then
                    If strObsJson.Contains("]") Then
                        strRespuestaCortaIdentificador = strObsJson.Substring(1, strObsJson.IndexOf("]") - 1)
                        If strRespuestaCortaIdentificador.Split("|").Count > 2 Then
                            strRespuestaCortaIdentificador = strRespuestaCortaIdentificador.Split("|")(2)
                            Double.TryParse(strRespuestaCortaIdentificador, decPorcentajeIEDU)
                        End If
                    End If
                End If
            End If

            ' A cfdi_sucursalID other than 0 or empty switches the logo, name, slogan, phone,
            ' e-mail and web page to that branch, while the CURP and pagaré legend still come from
            ' the company. Otherwise the block below uses company data throughout.
            If dtbComprobanteFiscal.Columns.Contains("cfdi_sucursalID") Then
                If Not dtbComprobanteFiscal.Columns("cfdi_sucursalID") Is Nothing Then
                    If dtrComprobanteFiscal.Item("cfdi_sucursalID").ToString <> "0" And dtrComprobanteFiscal.Item("cfdi_sucursalID").ToString <> "" Then
                        objSucSpecific = New clsSucursales
                        Try
                            objSucSpecific.obtener_datos(dtrComprobanteFiscal.Item("cfdi_sucursalID").ToString)
                            objGeneraPDF._Logo_PDF = objSucSpecific.rutaLogo
                            objGeneraPDF.agregar_informacionAdicional(dtrComprobanteFiscal.Item("cfdi_observacion").ToString, objSucSpecific.nombre, clsEmpresa.curp, objSucSpecific.eslogan, objSucSpecific.telefono, objSucSpecific.correo, dtrComprobanteFiscal.Item("cli_telefono").ToString, dtrComprobanteFiscal.Item("cli_correo").ToString, dtrComprobanteFiscal.Item("ban_nombre").ToString, respuesta, objSucSpecific.paginaWeb, dtrComprobanteFiscal.Item("clas_descripcion").ToString, clsEmpresa.leyendapagare, decPorcentajeIEDU, False)
                            blnIdentadiosUsados = True
                        Finally
                            If Not objSucSpecific Is Nothing Then
                                objSucSpecific.Dispose()
                            End If
                        End Try
                    End If
                End If
            End If

            If blnIdentadiosUsados = False Then
                objGeneraPDF._Logo_PDF = clsEmpresa.archivologo
                objGeneraPDF.agregar_informacionAdicional(dtrComprobanteFiscal.Item("cfdi_observacion").ToString, clsEmpresa.nombrecomercial, clsEmpresa.curp, clsEmpresa.eslogan, clsEmpresa.telefono, clsEmpresa.correo, dtrComprobanteFiscal.Item("cli_telefono").ToString, dtrComprobanteFiscal.Item("cli_correo").ToString, dtrComprobanteFiscal.Item("ban_nombre").ToString, respuesta, clsEmpresa.sitioweb, dtrComprobanteFiscal.Item("clas_descripcion").ToString, clsEmpresa.leyendapagare, decPorcentajeIEDU, False)
            End If

            dtrComprobanteFiscal = Nothing

        End If

        _clasificacionID = CInt(dtbComprobanteFiscal.Rows(0).Item("cfdi_clasificacionID").ToString)
        Dim strRutaRPT As String = obtener_ruta_rpt(_clasificacionID)
        'señala informacion siguiente dependiendo de cada tipo de clasificacion
        Select Case CInt(dtbComprobanteFiscal.Rows(0).Item("cfdi_clasificacionID").ToString)
            Case 5
                obtener_cartaporte(objGeneraPDF, serie, folio)
            Case 8
                _objConstructor.obtener_datos((CInt(dtbComprobanteFiscal.Rows(0)("cfdi_ID").ToString)))
                With _objConstructor
                    objGeneraPDF.agrega_constructor(.numeroContrato, .numeroObra, .ubicacionObra, .obraNombre, .inicioContrato, .terminoContrato, .inicioEstimacion, .terminoEstimacion, .fecha, .amortizacion, .Nombre1, .Puesto1, .Nombre2, .Puesto2, .Nombre3, .Puesto3, .Nombre4, .Puesto4, .totalObra, .anticipo)
                End With
                obtener_gastos(objGeneraPDF, dtbComprobanteFiscal.Rows(0).Item("cfdi_ID").ToString)
        End Select
        clsEmpresa.Dispose()
        conBD.Dispose()
        GC.Collect()
        Return strRutaRPT
    End Function

    ''' <summary>
    ''' Returns reportes\ plus the clas_plantilla name when that file exists, and
    ''' reportes\rptVisor.rpt otherwise. A query error or an empty template name also gives the
    ''' default.
    ''' </summary>
    Public Function obtener_ruta_rpt(ByVal intClasificaciónID As Integer) As String
        Dim strRutaRPT As String = My.Application.Info.DirectoryPath & "\reportes\rptVisor.rpt"
        Dim strNombreRPT As String
        Dim clsConBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Try
            strNombreRPT = "SELECT clas_plantilla FROM cat_clasificacion WHERE clas_ID = " & intClasificaciónID
            strNombreRPT = clsConBD.ejecutar_escalar(strNombreRPT)
            If clsConBD.mensaje_de_error = "" Then
                If strNombreRPT <> "" Then
                    strNombreRPT = My.Application.Info.DirectoryPath & "\reportes\" & strNombreRPT
                    If IO.File.Exists(strNombreRPT) Then
                        strRutaRPT = strNombreRPT
                    End If
                End If
            End If
        Finally
            If Not clsConBD Is Nothing Then
                clsConBD.Dispose()
            End If
        End Try
        Return strRutaRPT
    End Function

    ''' <summary>
    ''' Passes only the first cfdi_gastos row of the comprobante to GeneraPDF; later rows are not
    ''' read.
    ''' </summary>
    Private Sub obtener_gastos(ByRef objGeneraPDF As GeneraPDF.GeneraPDF, ByVal intCfdiID As String)
        Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim dtbGastos As DataTable

        Try
            dtbGastos = conBD.consultar_tabla("SELECT * FROM cfdi_gastos WHERE gto_cfdiID= " & intCfdiID)

            If Not dtbGastos Is Nothing Then

                If dtbGastos.Rows.Count > 0 Then
                    objGeneraPDF.agregar_cfdi_gastos(dtbGastos.Rows(0).Item("gto_descripcion").ToString, dtbGastos.Rows(0).Item("gto_monto").ToString)
                End If
            End If

        Finally
            If Not conBD Is Nothing Then
                conBD.Dispose()
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Copies each concept's det_tasaivaret onto the Impuestos row of tipo 2 whose importeImpuesto
    ''' equals det_importeivaret formatted with F6, so 16 becomes 16.000000. The rate is written
    ''' only when exactly one row matches, so two concepts with the same retained amount leave both
    ''' rows unchanged.
    ''' </summary>
    Private Sub obtener_tasas_impuestos_retenidos(ByRef objGeneraPDF As GeneraPDF.GeneraPDF, ByVal intCfdiID As String)
        Dim conBD As clsConectorBD.clsConectorBD
        Dim dtbDetalles As DataTable
        Dim drConceptos As DataRow
        Dim drows() As DataRow
        Try
            conBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            Try
                dtbDetalles = conBD.consultar_tabla("SELECT * FROM top_conceptos WHERE det_cfdiID= " & intCfdiID)
                If Not dtbDetalles Is Nothing Then
                    If dtbDetalles.Rows.Count > 0 Then
                        For Each drConceptos In dtbDetalles.Rows
                            If Not drConceptos.Item("det_tasaivaret") Is Nothing Then
                                ' DBNull turns into an empty string through ToString, so concepts
                                ' without a retained rate are skipped here.
                                If drConceptos.Item("det_tasaivaret").ToString <> "" Then
                                    drows = objGeneraPDF._Archivo_dataset.Tables("Impuestos").Select("importeImpuesto = " & CDbl(drConceptos.Item("det_importeivaret")).ToString("F6") & " and tipo = 2 ")
                                    If drows.Length = 1 Then
                                        drows(0).Item("tasa") = drConceptos.Item("det_tasaivaret").ToString
                                    End If
                                End If
                            End If
                        Next

                    End If

                End If
            Finally
                If Not conBD Is Nothing Then
                    conBD.Dispose()
                End If
            End Try

        Catch ex As Exception
            _strMensajeDeError = "Error al recuperar la tasa del IVA retenido" & ex.Message
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a comprobante only when it has no UUID. A comprobante with a UUID, or an unknown
    ''' series and folio, leaves everything untouched and reports nothing. The file in
    ''' _strRutaArchivoXML is deleted before the transaction runs, and database errors show a
    ''' dialog.
    ''' </summary>
    Public Sub borrar_comprobante_seguro(ByVal Sucursal As String, ByVal Serie As String, ByVal Folio As String)
        Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim sentencias As New ArrayList
        Dim uuid As String = conBD.ejecutar_escalar("SELECT cfdi_uuid FROM top_cfd WHERE cfdi_empresaID = " & Sucursal & " AND cfdi_serie = '" & Replace(Serie, "'", "''") & "' AND cfdi_folio = '" & Replace(Folio, "'", "''") & "';")
        Dim consecutivo As String
        If uuid = "" Then 'Usará el consecutivo y no el UUID
            consecutivo = conBD.ejecutar_escalar("SELECT cfdi_ID  FROM top_cfd WHERE cfdi_empresaID = " & Sucursal & " AND cfdi_serie = '" & Replace(Serie, "'", "''") & "' AND cfdi_folio = '" & Replace(Folio, "'", "''") & "';")
            If consecutivo <> "" Then
                ' Child rows go first and the header last, all in one transaction, so nothing
                ' still points at cfdi_ID when the header row is removed.
                sentencias.Add("DELETE FROM cfdi_constructor  WHERE ctr_cfdiID = " & consecutivo & ";")
                sentencias.Add("DELETE FROM cfdi_gastos  WHERE gto_cfdiID = " & consecutivo & ";")
                sentencias.Add("DELETE FROM top_conceptos  WHERE det_cfdiID = " & consecutivo & ";")
                sentencias.Add("DELETE FROM top_cfd WHERE cfdi_ID = " & consecutivo & ";")
                If Not _strRutaArchivoXML Is Nothing Then
                    IO.File.Delete(_strRutaArchivoXML)
                End If
                conBD.ejecuta_transaccion(sentencias)
                If conBD.mensaje_de_error <> "" Then
                    MessageBoxes.Show("Error al borrar este comprobante en base de datos: " & conBD.mensaje_de_error, "Error al borrar el comprobante", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End If
        conBD.Dispose()
        sentencias = Nothing
    End Sub

    ''' <summary>
    ''' Deletes the comprobante from top_cfd and the related detail and OF_ tables in one
    ''' transaction, whether or not it was stamped. CInt on the folio throws for a non-numeric folio
    ''' before anything is deleted.
    ''' </summary>
    Public Sub borrar_comprobante(ByVal sucursal_comprobante As String, ByVal serie_comprobante As String, ByVal folio_comprobante As String)
        Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim sentencias As New ArrayList
        sentencias.Add("DELETE FROM top_cfd WHERE cfdi_empresa = '" & Replace(sucursal_comprobante, "'", "''") & "' AND cfdi_serie = '" & Replace(serie_comprobante, "'", "''") & "' AND cfdi_folio = '" & Replace(folio_comprobante, "'", "''") & "';")
        sentencias.Add("DELETE FROM top_conceptos WHERE sucursal = '" & Replace(sucursal_comprobante, "'", "''") & "' AND serieOriginal = '" & Replace(serie_comprobante, "'", "''") & "' AND facturaOriginal = '" & Replace(folio_comprobante, "'", "''") & "';")
        sentencias.Add("DELETE FROM OF_RECEPTOR WHERE sucursal = '" & Replace(sucursal_comprobante, "'", "''") & "' AND serieOriginal = '" & Replace(serie_comprobante, "'", "''") & "' AND facturaOriginal = '" & Replace(folio_comprobante, "'", "''") & "';")
        sentencias.Add("DELETE FROM OF_EMISOR WHERE sucursal = '" & Replace(sucursal_comprobante, "'", "''") & "' AND serieOriginal = '" & Replace(serie_comprobante, "'", "''") & "' AND facturaOriginal = '" & Replace(folio_comprobante, "'", "''") & "';")
        sentencias.Add("DELETE FROM OF_EXPEDIDOEN WHERE sucursal = '" & Replace(sucursal_comprobante, "'", "''") & "' AND serieOriginal = '" & Replace(serie_comprobante, "'", "''") & "' AND facturaOriginal = '" & Replace(folio_comprobante, "'", "''") & "';")
        sentencias.Add("DELETE FROM OF_REGIMEN WHERE sucursal = '" & Replace(sucursal_comprobante, "'", "''") & "' AND serie = '" & Replace(serie_comprobante, "'", "''") & "' AND folio = " & CInt(folio_comprobante) & ";")

        If Not _strRutaArchivoXML Is Nothing Then
            IO.File.Delete(_strRutaArchivoXML)
        End If

        conBD.ejecuta_transaccion(sentencias)
        _strMensajeDeError = conBD.mensaje_de_error
        conBD.Dispose()
        sentencias = Nothing
    End Sub

    ''' <summary>
    ''' Asks the query service for a CFDI already stamped with this emitter, series, folio, date and
    ''' receptor, and returns its XML decoded from Base64. A failed call returns the exception text
    ''' instead, which timbrar_comprobante tells apart from XML because it has no UUID attribute.
    ''' </summary>
    Public Function recuperar_CFDI_previamente_timbrado(ByVal serie As String, ByVal folio As String, ByVal fecha As String, ByVal rfcReceptor As String) As String
        Dim objWS As New Consultas.Service1
        Dim objRespuesta As New Consultas.resp_Consulta_CFDI
        Try
            objRespuesta = objWS.ConsultarCfdi(My.Settings.RFCEmisor, My.Settings.usuarioCFDI, My.Settings.contrasenaCFDI, serie, folio, fecha, rfcReceptor)
        Catch ex As Exception
            Return ex.Message
        End Try

        Return DecodeBase64(objRespuesta.Xml)
    End Function

    ''' <summary>
    ''' Makes sure carpetaxml\RFC_serie_folio.xml exists, writing it from the database when it is
    ''' absent, and returns its path. The file goes straight into carpetaxml, not into the date
    ''' folders built by crear_carpetas. An existing file is returned as it is; errors give an empty
    ''' path and a message.
    ''' </summary>
    Public Function archivo_xml(ByVal empresa As Integer, ByVal rfc As String, ByVal serie As String, ByVal folio As String) As String
        Dim carpetaXML As String = ""
        Dim rutaCompletaXML As String
        Dim clasEmp As clsEmpresas
        Dim xml As String
        Dim conBD As clsConectorBD.clsConectorBD
        Dim objArchivo As IO.StreamWriter
        Try
            clasEmp = New clsEmpresas
            Try
                clasEmp.obtener_datos(empresa)
                conBD = New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                Try
                    xml = conBD.ejecutar_escalar("SELECT cfdi_archivoxml FROM top_cfd WHERE cfdi_empresaID =" & empresa & " AND cfdi_serie='" & Replace(serie, "'", "''") & "' AND cfdi_folio='" & Replace(folio, "'", "''") & "';")
                Finally
                    If Not conBD Is Nothing Then
                        conBD.Dispose()
                    End If
                End Try
                rutaCompletaXML = clasEmp.carpetaxml & "\" & My.Settings.RFCEmisor & "_" & serie & "_" & folio & ".xml"

            Finally
                If Not clasEmp Is Nothing Then
                    clasEmp.Dispose()
                End If
            End Try


            If IO.File.Exists(rutaCompletaXML) Then
                carpetaXML = rutaCompletaXML
            Else
                objArchivo = New IO.StreamWriter(rutaCompletaXML)
                Try

                    ' WriteLine adds a line break after the XML, and this StreamWriter constructor
                    ' writes UTF-8 without a byte-order mark.
                    objArchivo.WriteLine(xml)
                    objArchivo.Flush()
                Finally
                    If Not objArchivo Is Nothing Then
                        objArchivo.Dispose()
                    End If
                End Try

                carpetaXML = rutaCompletaXML
            End If

        Catch ex As Exception
            _strMensajeDeError = "Error en ejecucución: " & ex.Message
        End Try
        GC.Collect()
        Return carpetaXML
    End Function

    Public Sub agrega_cartaporte(ByVal ctp_rfc As String, _
                      ByVal ctp_nombre As String, _
                      ByVal ctp_domicilio As String, _
                      ByVal ctp_telefono As String, _
                      ByVal ctp_servicio As String, _
                      ByVal ctp_fractiempo As String, _
                      ByVal ctp_clase As String, _
                      ByVal ctp_cuota As String, _
                      ByVal ctp_valordesc As String, _
                      ByVal ctp_operador As String, _
                      ByVal ctp_sicofi As String, _
                      ByVal ctp_destino As String)
        Dim sentencia As String
        Dim nodo_a_buscar As String
        sentencia = "INSERT INTO cfdi_cartaporte (ctp_cfdiID, ctp_rfc, ctp_nombre, ctp_domicilio, ctp_telefono, ctp_servicio, ctp_fractiempo, ctp_clase, ctp_cuota, ctp_valordesc, ctp_operador, ctp_sicofi, ctp_destino) " & _
                   " VALUES (@ID, " & "'" & Replace(ctp_rfc, "'", "''") & "', '" & Replace(ctp_nombre, "'", "''") & "', '" & Replace(ctp_domicilio, "'", "''") & "', '" & Replace(ctp_telefono, "'", "''") & "', '" & Replace(ctp_servicio, "'", "''") & "', '" & Replace(ctp_fractiempo, "'", "''") & "', '" & Replace(ctp_clase, "'", "''") & "', '" & Replace(ctp_cuota, "'", "''") & "', '" & Replace(ctp_valordesc, "'", "''") & "', '" & Replace(ctp_operador, "'", "''") & "', '" & Replace(ctp_sicofi, "'", "''") & "','" & Replace(ctp_destino, "'", "''") & "')"
        _colSentencias.Add(sentencia)
        _colSentencias.Add("SELECT @@IDENTITY")
        sentencia = Nothing
        GC.Collect()

    End Sub

    Public Sub agregar_detcartaporte(ByVal det_numero As String, ByVal det_embalaje As String, ByVal det_contenido As String, ByVal det_peso As String, ByVal det_metro3 As String, ByVal det_pesoest As String)
        Dim sentencia As String
        sentencia = "INSERT INTO cfdi_detallectp (det_cartaporteID, det_numero, det_embalaje, det_contenido, det_peso, det_metro3, det_pesoest) " & _
            " VALUES (@ID" & ", '" & Replace(det_numero, "'", "''") & "', '" & Replace(det_embalaje, "'", "''") & "', '" & Replace(det_contenido, "'", "''") & "', '" & Replace(det_peso, "'", "''") & "', '" & Replace(det_metro3, "'", "''") & "', '" & Replace(det_pesoest, "'", "''") & "')"
        _colSentencias.Add(sentencia)
        sentencia = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Adds every carta porte header row of the comprobante to GeneraPDF, then the detail rows of
    ''' the last header only, since ID_cartaporte keeps the final loop value. It returns False when
    ''' no comprobante matches the series and folio (without a company filter), and True otherwise.
    ''' </summary>
    Public Function obtener_cartaporte(ByVal objGeneraPDF As GeneraPDF.GeneraPDF, ByRef serie As String, ByRef folio As String) As Boolean
        Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim dtb_cartaportes As DataTable
        Dim dtr_cartaportes As DataRow
        Dim ID_cartaporte As String
        Dim i As Integer
        Dim strIDCFDI As String
        Dim IDCFDI As Integer = 0
        strIDCFDI = conBD.ejecutar_escalar("SELECT cfdi_ID FROM top_cfd WHERE cfdi_serie = '" & Replace(serie, "'", "''") & "'  AND cfdi_folio = '" & Replace(folio, "'", "''") & "'")
        Dim ctp_observa As String = ""
        If strIDCFDI <> "" Then

            IDCFDI = CInt(strIDCFDI)
            ctp_observa = conBD.ejecutar_escalar("SELECT cfdi_observacion from top_cfd WHERE cfdi_ID = " & IDCFDI)
            dtb_cartaportes = conBD.consultar_tabla("SELECT * FROM cfdi_cartaporte WHERE ctp_cfdiID = " & IDCFDI)
            ID_cartaporte = ""
            With dtb_cartaportes
                'Cartaporte
                For i = 0 To dtb_cartaportes.Rows.Count - 1
                    ID_cartaporte = dtb_cartaportes.Rows(i).Item("ctp_ID").ToString
                    dtr_cartaportes = dtb_cartaportes.Rows(i)
                    objGeneraPDF.agregar_CartaPorte_Enc(dtr_cartaportes.Item("ctp_rfc").ToString, dtr_cartaportes.Item("ctp_nombre").ToString, dtr_cartaportes.Item("ctp_domicilio").ToString, dtr_cartaportes.Item("ctp_telefono").ToString, dtr_cartaportes.Item("ctp_servicio").ToString, dtr_cartaportes.Item("ctp_fractiempo").ToString, dtr_cartaportes.Item("ctp_clase").ToString, dtr_cartaportes.Item("ctp_cuota").ToString, dtr_cartaportes.Item("ctp_valordesc").ToString, dtr_cartaportes.Item("ctp_operador").ToString, dtr_cartaportes.Item("ctp_sicofi").ToString, dtr_cartaportes.Item("ctp_destino").ToString, ctp_observa)
                    dtr_cartaportes = Nothing
                Next
            End With

            'Carta porte detallado
            dtb_cartaportes = Nothing
            dtb_cartaportes = conBD.consultar_tabla("SELECT * FROM cfdi_detallectp WHERE det_cartaporteID = " & ID_cartaporte)

            With dtb_cartaportes
                For i = 0 To dtb_cartaportes.Rows.Count - 1
                    dtr_cartaportes = dtb_cartaportes.Rows(i)
                    objGeneraPDF.agregar_CartaPorte_Det(dtr_cartaportes.Item("det_numero").ToString, dtr_cartaportes.Item("det_embalaje").ToString, dtr_cartaportes.Item("det_contenido").ToString, dtr_cartaportes.Item("det_peso").ToString, dtr_cartaportes.Item("det_metro3").ToString, dtr_cartaportes.Item("det_pesoest").ToString)
                    dtr_cartaportes = Nothing
                Next
            End With

        Else
            Return False
        End If
        conBD.Dispose()
        GC.Collect()
        Return True
    End Function

    Public Sub IdentificadorCFD(ByVal dsCFDI As DataSet)
        Dim blnIdentadiosUsados As Boolean = False
        If blnIdentadiosUsados Then

            If dsCFDI.Tables("TimbreFiscal").Rows.Count > 0 Then
                dsCFDI.Tables("TimbreFiscal").Columns.Add("ID")
                dsCFDI.Tables("TimbreFiscal").Rows(0).Item("ID") = "0"
            End If

            If dsCFDI.Tables("Comprobante").Rows.Count > 0 Then
                dsCFDI.Tables("Comprobante").Columns.Add("ID")
                dsCFDI.Tables("Comprobante").Rows(0).Item("ID") = "0"
            End If

            If dsCFDI.Tables("Emisor").Rows.Count > 0 Then
                dsCFDI.Tables("Emisor").Columns.Add("ID")
                dsCFDI.Tables("Emisor").Rows(0).Item("ID") = "0"
            End If

            If dsCFDI.Tables("Receptor").Rows.Count > 0 Then
                dsCFDI.Tables("Receptor").Columns.Add("ID")
                dsCFDI.Tables("Receptor").Rows(0).Item("ID") = "0"
            End If

            If dsCFDI.Tables("Expedido").Rows.Count > 0 Then
                dsCFDI.Tables("Expedido").Columns.Add("ID")
                dsCFDI.Tables("Expedido").Rows(0).Item("ID") = "0"
            End If

            'Identificadores
            Dim contador As Integer
            'Impuestos
            dsCFDI.Tables("Impuestos").Columns.Add("ID")
            For contador = 0 To dsCFDI.Tables("Impuestos").Rows.Count - 1
                If contador = 0 Then
                    dsCFDI.Tables("Impuestos").Rows(contador).Item("ID") = "0"
                Else
                    dsCFDI.Tables("Impuestos").Rows(contador).Item("ID") = "1"
                End If
            Next

            'Conceptos
            dsCFDI.Tables("Conceptos").Columns.Add("ID")
            For contador = 0 To dsCFDI.Tables("Conceptos").Rows.Count - 1
                If contador = 0 Then
                    dsCFDI.Tables("Conceptos").Rows(contador).Item("ID") = "0"
                End If
            Next

            dsCFDI.Tables("TrasladosLocales").Columns.Add("ID")
            For contador = 0 To dsCFDI.Tables("TrasladosLocales").Rows.Count - 1
                If contador = 0 Then
                    dsCFDI.Tables("TrasladosLocales").Rows(contador).Item("ID") = "0"
                Else
                    dsCFDI.Tables("TrasladosLocales").Rows(contador).Item("ID") = "1"
                End If
            Next
            dsCFDI.Tables("RetencionesLocales").Columns.Add("ID")
            For contador = 0 To dsCFDI.Tables("RetencionesLocales").Rows.Count - 1
                If contador = 0 Then
                    dsCFDI.Tables("RetencionesLocales").Rows(contador).Item("ID") = "0"
                Else
                    dsCFDI.Tables("RetencionesLocales").Rows(contador).Item("ID") = "1"
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Main issuing path. It checks the licence, writes the generated XML to the date folder and
    ''' saves it through guardar_comprobante if asked. When timbrar is set, it first looks for a
    ''' CFDI already stamped with the same series and folio. A successful stamp puts the Addenda
    ''' back, stores XML and UUID through actualiza_datos_cfdi and overwrites the local file.
    ''' Results are reported only in _strMensajeDeError.
    ''' </summary>
    Public Sub timbrar_comprobante(ByVal objXML As RVCFDI.GeneraCFDI, ByVal sucursal_empresa As Integer, ByVal rfc_emisor As String, ByVal timbrar As Boolean, ByVal guardarEnBD As Boolean)
        Dim nombreArchivo As String
        Dim clsEmpr As New clsEmpresas
        Dim fechaEmision As Date
        Dim CarpetaXML As String
        Dim NombreXML As String
        Dim serie As String
        Dim folio As String
        Dim fechaCFDI As String
        Dim rfcEmisor As String
        Dim XML As String = ""

        serie = objXML.Serie
        folio = objXML.Folio
        fechaCFDI = objXML.FechaEmision
        rfcEmisor = My.Settings.RFCEmisor

        ' CDate reads the generator's date text, and a licence failure stops before any file or
        ' database work.
        If licencia_valida(CDate(objXML.FechaEmision)) = False Then
            _strMensajeDeError = "Error al cargar la licencia"
            Exit Sub
        End If

        clsEmpr.obtener_datos(sucursal_empresa)
        fechaEmision = CDate(objXML.FechaEmision)
        CarpetaXML = crear_carpetas(clsEmpr.carpetaxml, fechaEmision)
        ' The extension is attached to the folio so the name reads RFC_serie_folio.xml.
        NombreXML = obtener_nombre_archivo(My.Settings.RFCEmisor, serie, folio & ".xml")
        If My.Settings.NumDecimales <= 6 And My.Settings.NumDecimales >= 0 Then
            objXML.Decimales = My.Settings.NumDecimales
        End If
        XML = objXML.Xml
        nombreArchivo = ""
        ' The XML file is written before saving and stamping, so a local copy exists even if the
        ' later steps fail.
        objXML.escribirXML(XML, CarpetaXML, NombreXML)

        If objXML.MensajeError = "" Then
            If guardarEnBD Then
                guardar_comprobante(XML)
            End If

            ' A failed guardar_comprobante stops here, so when guardarEnBD is set nothing is
            ' stamped without a database row.
            If _strMensajeDeError = "" Then
                If timbrar Then

                    'Mover Addenda a una Variable XML para no tener conflicto al validar Contra elSchema
                    If XML.Contains("<cfdi:Addenda>") Then
                        XML = objXML.QuitarAddenda(XML)
                    End If

                    ' Stamping needs the stored service credentials; empty ones stop here with a
                    ' message.
                    If My.Settings.usuarioCFDI <> "" And My.Settings.contrasenaCFDI <> "" Then

                        ' An empty answer means no earlier stamp exists, and an answer without a
                        ' UUID attribute is an error text. Otherwise the user may adopt the
                        ' recovered CFDI, since the same series and folio cannot be stamped again.
                        Dim CfdiRecuperado As String = recuperar_CFDI_previamente_timbrado(serie, folio, fechaCFDI, rfcEmisor)
                        If CfdiRecuperado = "" Or CfdiRecuperado Is Nothing Then
                            Dim StructCfdi As New Timbrado.StructCfd
                            Dim Base64 As String = EncodeBase64(XML)
                            ' TipoDesarrollo 4 to 7 use the DORRILIA method, which sends no licence.
                            ' Every other value uses the RV method, which also sends the licence
                            ' file.
                            Select Case My.Settings.TipoDesarrollo
                                Case 4, 5, 6, 7
                                    StructCfdi = timbrarDORRILIA(My.Settings.usuarioCFDI, My.Settings.contrasenaCFDI, My.Settings.RFCEmisor, Base64)
                                Case Else
                                    StructCfdi = timbrarRV(My.Settings.usuarioCFDI, My.Settings.contrasenaCFDI, My.Settings.RFCEmisor, Base64)
                            End Select

                            ' state 0 is the only success value. -100 and 500 are set by timbrarRV
                            ' and timbrarDORRILIA themselves for licence and connection errors; any
                            ' other value comes from the service.
                            If StructCfdi.state <> 0 Then
                                _strMensajeDeError = StructCfdi.Descripcion
                                Exit Sub
                            Else
                                ' PegarAddenda puts back the Addenda removed before stamping, so
                                ' both the database and the file get the full document.
                                XML = objXML.PegarAddenda(StructCfdi.Cfdi)
                                actualiza_datos_cfdi(sucursal_empresa, serie, folio, XML, buscar_valor_XML_en_Cadena(XML, "UUID", ""))
                                ' Overwrites the file written by escribirXML with the stamped
                                ' version as UTF-8 bytes.
                                IO.File.WriteAllBytes(CarpetaXML & "\" & NombreXML, System.Text.Encoding.UTF8.GetBytes(XML))
                                If _strMensajeDeError <> "" Then
                                    _strMensajeDeError = "El comprobante se timbró pero no se guardó en la base de datos. " & _strMensajeDeError
                                End If
                            End If
                        ElseIf buscar_valor_XML_en_Cadena(CfdiRecuperado, "UUID", "") = "Valor no encontrado" Then
                            _strMensajeDeError = "Error al consultar comprobantes previamente timbrados. " & CfdiRecuperado
                        Else
                            If MessageBoxes.Show("Se ha recuperado un comprobante con serie """ & serie & """ y folio """ & folio & """ previamente timbrado." & _
                                                 vbNewLine & "No es posible generar otro con mismo serie y folio. ¿Desea guardar este comprobante recuperado?", _
                                                 "Folio y serie previamente timbrado", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                                ' The recovered XML updates the database through
                                ' actualiza_datos_cfdi_recuperado, which also creates missing
                                ' client and payment-method records, and then replaces the local
                                ' file.
                                actualiza_datos_cfdi_recuperado(sucursal_empresa, serie, folio, CfdiRecuperado, buscar_valor_XML_en_Cadena(CfdiRecuperado, "UUID", ""))
                                objXML.escribirXML(CfdiRecuperado, CarpetaXML, NombreXML)
                            Else
                                _strMensajeDeError = "Serie y folio previamente procesados. Cambie de serie o folio."
                            End If
                        End If
                    Else
                        _strMensajeDeError = "El usuario o la contraseña está vacío" & vbNewLine & "Tramite su archivo de licencia en www.proveedor.example"
                    End If
                End If
            End If

        Else
            _strMensajeDeError = objXML.MensajeError
        End If


        GC.Collect()
    End Sub

    ''' <summary>
    ''' Same RFC_serie_folio pattern as obtener_nombre_archivo, with series and folio taken from the
    ''' generator.
    ''' </summary>
    Public Overloads Function nombre_archivo(ByVal objXML As RVCFDI.GeneraCFDI) As String
        Return My.Settings.RFCEmisor & "_" & objXML.Serie & "_" & objXML.Folio
    End Function

    ''' <summary>
    ''' Returns the clas_mensaje text of a classification; the ID text is concatenated unquoted, so
    ''' it has to be numeric.
    ''' </summary>
    Public Function leyenda_cfdi(ByVal intClasificacionComp As String) As String
        Dim mensaje As String = ""
        Using conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
            mensaje = conBD.ejecutar_escalar("SELECT clas_mensaje FROM cat_clasificacion WHERE clas_ID = " & intClasificacionComp)
        End Using
        Return mensaje
    End Function

    ''' <summary>
    ''' Finds an attribute value by plain text search. Starting from the first ':' plus node match,
    ''' or from the beginning when the node is empty, it looks for name=" and reads up to the next
    ''' quote, so &lt;cfdi:Receptor rfc="X"&gt; with rfc and Receptor gives X. The search is
    ''' case-sensitive and takes the first occurrence, even one in a later element. Absent values
    ''' give 'Valor no encontrado'.
    ''' </summary>
    Private Function buscar_valor_XML_en_Cadena(ByVal cfd_en_cadena As String, ByVal nombre_atributo As String, ByVal nodo_atributo As String) As String
        Dim atributo_valor As String = Nothing
        Dim elemento As String
        Dim posicion_inicial As Integer = 0
        Dim posicion_final As Integer = 0
        Dim nodo_inicial As Integer = 0

        elemento = nombre_atributo & "="""

        If nodo_atributo <> "" Then
            nodo_inicial = cfd_en_cadena.IndexOf(":" & nodo_atributo)
        End If

        ' When the attribute is absent IndexOf gives -1, so posicion_inicial becomes
        ' elemento.Length - 1, the value the final check treats as not found.
        posicion_inicial = cfd_en_cadena.IndexOf(elemento, nodo_inicial) + elemento.Length
        posicion_final = cfd_en_cadena.IndexOf("""", posicion_inicial)
        If posicion_final < 0 Then
            Return "Valor no encontrado"
        End If

        atributo_valor = cfd_en_cadena.Substring(posicion_inicial, posicion_final - posicion_inicial)

        GC.Collect()
        If posicion_inicial = elemento.Length - 1 Then
            Return "Valor no encontrado"
        Else
            Return atributo_valor
        End If
    End Function

    ''' <summary>
    ''' Checks a CFDI's status with the SAT query service and returns its fields with vigencia set
    ''' to the Estado text. Total, series, folio, both RFCs and UUID are found by text search, and
    ''' the total is padded to 10 integer and 6 decimal digits, so 1234.5 becomes 0000001234.500000.
    ''' The total must contain a '.', because its second part is read. Service failures show a
    ''' dialog and leave vigencia unset.
    ''' </summary>
    Public Function verificaVigenciaXML(ByVal cadenaXML As String) As resumenXML
        Dim total, enteroTotal, decimalTotal As String
        Dim resumen As New resumenXML
        resumen.total = buscar_valor_XML_en_Cadena(cadenaXML, "total", "")

        ' Without a total attribute the text is not taken as a CFDI, and only the total field of
        ' the result is filled.
        If resumen.total = "" Or resumen.total = "Valor no encontrado" Then
            _strMensajeDeError = "Este archivo no es un CFDI."
            Return resumen
        End If
        resumen.serie = buscar_valor_XML_en_Cadena(cadenaXML, "serie", "")
        resumen.folio = buscar_valor_XML_en_Cadena(cadenaXML, "folio", "")

        resumen.RFCEmisor = buscar_valor_XML_en_Cadena(cadenaXML, "rfc", "Emisor")
        resumen.RFCReceptor = buscar_valor_XML_en_Cadena(cadenaXML, "rfc", "Receptor")
        resumen.UUID = buscar_valor_XML_en_Cadena(cadenaXML, "UUID", "")
        enteroTotal = resumen.total.Split(".")(0)
        decimalTotal = resumen.total.Split(".")(1)
        resumen.total = agregaCeros(enteroTotal, 10 - enteroTotal.Length, True) & "." & agregaCeros(decimalTotal, 6 - decimalTotal.Length, False)


        'Consultar la vigencia del CFDI
        Dim objConsultaSAT As VerificaSAT.ConsultaCFDIService
        Dim strCadenaConsulta As String
        Dim objRespuesta As VerificaSAT.Acuse
        Try
            objConsultaSAT = New VerificaSAT.ConsultaCFDIService()

            Try
                strCadenaConsulta = "?re=" & resumen.RFCEmisor & "&rr=" & resumen.RFCReceptor & "&tt=" & resumen.total & "&id=" & resumen.UUID
                objRespuesta = objConsultaSAT.Consulta(strCadenaConsulta)
                resumen.vigencia = objRespuesta.Estado

            Finally
                If Not objConsultaSAT Is Nothing Then
                    objConsultaSAT.Dispose()
                End If
            End Try

        Catch ex As Exception
            MessageBoxes.Show(ex.Message, "Error del servidor de consulta del SAT", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Return resumen

    End Function

    ''' <summary>
    ''' Pads with cantidad zeros on the chosen side. A zero or negative count adds none, so parts
    ''' already at or beyond the target width stay whole.
    ''' </summary>
    Private Function agregaCeros(ByVal cad As String, ByVal cantidad As Integer, ByVal izquierda As Boolean) As String
        Dim ceros As String = ""
        Dim cont As Integer
        For cont = 1 To cantidad
            ceros = ceros & "0"
        Next
        'Agregar a la izquierda
        If izquierda Then
            Return ceros & cad
        Else
            Return cad & ceros
        End If
    End Function

    ''' <summary>
    ''' Same OF_IMPRESORAS lookup as obtener_impresora_ticket_2.
    ''' </summary>
    Public Function obtener_impresora_ticket(ByVal serie_original As String) As String
        Dim conBD As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim impresora As String
        impresora = conBD.ejecutar_escalar("SELECT impresora FROM OF_IMPRESORAS WHERE serie = '" & Replace(serie_original, "'", "''") & "'")
        _strMensajeDeError = conBD.mensaje_de_error
        conBD.Dispose()
        GC.Collect()
        Return impresora
    End Function

    Public Function servicio_web_validar_xml_(ByVal rutaXML As String) As String
        servicio_web_validar_xml_ = ""

    End Function

    ''' <summary>
    ''' Servicio web de Timbrado
    ''' </summary>
    ''' <param name="usuario">Usuario</param>
    ''' <param name="clave">clave</param>
    ''' <param name="rfc">rfc</param>
    ''' <param name="base64">base64</param>
    ''' <returns></returns>
    Private Function timbrarRV(ByVal usuario As String, ByVal clave As String, ByVal rfc As String, ByVal base64 As String) As Timbrado.StructCfd
        ' Adds the licence file as Base64 to the stamping call. A licence error returns state -100
        ' without calling the service, a failed call returns state 500, and otherwise the
        ' service's reply is returned as it is.
        Dim objWS As New Timbrado.Service1
        Dim objRespuesta As New Timbrado.StructCfd
        Dim licencia As New clsLicencia

        Dim strB64 As String = licencia.licencia_a_B64
        If licencia.mensajeDeError <> "" Then
            objRespuesta.state = -100
            objRespuesta.Descripcion = "Error en licencia: " & licencia.mensajeDeError
            licencia.Dispose()
            Return objRespuesta
        End If
        Try
            objRespuesta = objWS.TimbradoRV(usuario, clave, rfc, base64, strB64)
        Catch ex As Exception
            objRespuesta.state = 500
            objRespuesta.Descripcion = "Error al conectar con el servicio: " & ex.Message
        End Try

        licencia.Dispose()
        Return objRespuesta
    End Function

    ''' <summary>
    ''' Same stamping call without the licence; only a failed call is mapped, to state 500.
    ''' </summary>
    Private Function timbrarDORRILIA(ByVal usuario As String, ByVal clave As String, ByVal rfc As String, ByVal base64 As String) As Timbrado.StructCfd
        Dim objWS As New Timbrado.Service1
        Dim objRespuesta As New Timbrado.StructCfd
        Try
            objRespuesta = objWS.TimbradoDORRILIA(usuario, clave, rfc, base64)
        Catch ex As Exception
            objRespuesta.state = 500
            objRespuesta.Descripcion = "Error al conectar con el servicio: " & ex.Message
        End Try

        Return objRespuesta
    End Function

    ''' <summary>
    ''' UTF-8 bytes to Base64, the form sent by both stamping calls and by exportarPDFSW.
    ''' </summary>
    Private Function EncodeBase64(ByVal inputText As String) As String
        Dim _Byte As Byte() = System.Text.Encoding.UTF8.GetBytes(inputText)
        Return System.Convert.ToBase64String(_Byte)
    End Function

    ''' <summary>
    ''' Inverse of EncodeBase64; text that is not valid Base64 throws.
    ''' </summary>
    Private Function DecodeBase64(ByVal encodedText As String) As String

        Dim _Byte As Byte() = System.Convert.FromBase64String(encodedText)
        Return System.Text.Encoding.UTF8.GetString(_Byte)
    End Function
#End Region

#Region "Destructor"

    ''' <summary>
    ''' Clears the fields and disposes the two data objects, and the flag makes any later call do
    ''' nothing. Afterwards _colSentencias is Nothing, so the instance can no longer queue
    ''' statements.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me._estaLiberandoMemoria Then
            If disposing Then
            End If

            Me._estaLleno = False
            Me._strMensajeDeError = Nothing
            Me._strXML = Nothing
            Me._colSentencias = Nothing
            Me._strSucursal = Nothing
            Me._strSerieOriginal = Nothing
            Me._strFacturaOriginal = Nothing
            If Not Me._dtsComprobante Is Nothing Then
                Me._dtsComprobante.Dispose()
            End If

            If Not Me._dtbImpuestos Is Nothing Then
                Me._dtbImpuestos.Dispose()
            End If
        End If
        Me._estaLiberandoMemoria = True
    End Sub

    ''' <summary>
    ''' Runs the cleanup once through the Boolean overload and then calls GC.SuppressFinalize on
    ''' this instance.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Coloque el código de limpieza en el Dispose(ByVal disposing As Boolean).
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
