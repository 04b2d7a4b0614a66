Imports System.Text
Imports System.IO
Imports System.Xml
Imports DevComponents.DotNetBar.Controls
Imports System.Text.RegularExpressions
Imports clsConectorBD.clsConectorBD


''' <summary>
''' Groups unrelated helpers used by the forms: a reversible character substitution for strings and
''' licences, printer listing, zero padding, numeric and RFC validation with warning dialogs, postal
''' code import, small file helpers and CFDI stamping.
''' </summary>
Public Class clsFunciones
    Implements IDisposable
    ''' <summary>
    ''' Input alphabet. A character's position here is the starting point of its shift, and any
    ''' character not found here passes through encryption unchanged.
    ''' </summary>
    Private patron_busqueda As String = "defgWXYZhijM&NklopqrstvwyzABCDEFGHxmnñIJ78KLÑOPQRST/V12345690abc"
    ''' <summary>
    ''' Output alphabet indexed by the shifted position. DesEncriptarCaracter searches it to undo
    ''' the shift, so for DesEncriptarCadena to reverse EncriptarCadena both strings must keep equal
    ''' length and hold each character only once.
    ''' </summary>
    Private Patron_encripta As String = "DEIJCLopqMN/Ñ90OPGHSmn&XYZabcdTVWefghijklQRFñrsKABtvwxyz12345678"
    Private strMensajeDeError As String

    Public ReadOnly Property mensajeDeError() As String
        Get
            Return strMensajeDeError
        End Get
    End Property

    ''' <summary>
    ''' Encrypts one character at a time, passing the whole string length and the character's
    ''' position. The same letter therefore maps to different output letters depending on where it
    ''' sits and how long the string is. The output is always as long as the input.
    ''' </summary>
    Public Function EncriptarCadena(ByVal cadena As String) As String

        Dim variable As Integer
        Dim resultado As String = ""

        For variable = 0 To cadena.Length - 1
            resultado += EncriptarCaracter(cadena.Substring(variable, 1), cadena.Length, variable)
        Next

        Return resultado

    End Function

    ''' <summary>
    ''' The shift is the position in patron_busqueda plus the total length (variable) plus the
    ''' position in the string (a_indice), wrapped by Mod. Example: a length-3 string whose
    ''' character at position 1 sits at index 5 gives 5+3+1=9, so the 10th character of
    ''' Patron_encripta is returned.
    ''' </summary>
    Private Function EncriptarCaracter(ByVal caracter As String, ByVal variable As Integer, ByVal a_indice As Integer) As String

        Dim indice As Integer = 0

        If patron_busqueda.IndexOf(caracter) <> -1 Then
            indice = (patron_busqueda.IndexOf(caracter) + variable + a_indice) Mod patron_busqueda.Length
            Return Patron_encripta.Substring(indice, 1)
        Else
            Return caracter
        End If

    End Function

    ''' <summary>
    ''' Inverse of EncriptarCadena. It must receive the encrypted string whole, because the length
    ''' it passes to each character must equal the original length.
    ''' </summary>
    Public Function DesEncriptarCadena(ByVal cadena As String) As String
        Dim variable As Integer
        Dim resultado As String = ""

        For variable = 0 To cadena.Length - 1
            resultado += DesEncriptarCaracter(cadena.Substring(variable, 1), cadena.Length, variable)
        Next
        Return resultado
    End Function

    ''' <summary>
    ''' Subtracts the same length and position that EncriptarCaracter added. VB's Mod keeps the
    ''' dividend's sign, so a negative difference is brought back into range by adding the alphabet
    ''' length. Example: index 2, length 3, position 1 gives 2-3-1=-2, and L+(-2)=L-2. A difference
    ''' of exactly zero takes the Else branch, giving L, which the final Mod turns back into 0.
    ''' </summary>
    Private Function DesEncriptarCaracter(ByVal caracter As String, ByVal variable As Integer, ByVal a_indice As Integer) As String
        Dim indice As Integer

        If Patron_encripta.IndexOf(caracter) <> -1 Then
            If Patron_encripta.IndexOf(caracter) - variable - a_indice > 0 Then
                indice = (Patron_encripta.IndexOf(caracter) - variable - a_indice) Mod Patron_encripta.Length
            Else
                indice = patron_busqueda.Length + (Patron_encripta.IndexOf(caracter) - variable - a_indice) Mod Patron_encripta.Length
            End If
            indice = indice Mod Patron_encripta.Length
            Return patron_busqueda.Substring(indice, 1)
        Else
            Return caracter
        End If

    End Function

    ''' <summary>
    ''' clsFunciones keeps only string fields, so Dispose has nothing to release beyond suppressing
    ''' finalization.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary>
    ''' Appends every installed printer name to the combo and preselects the default printer. A
    ''' freshly created PrinterSettings reports the default printer's name. Existing items are not
    ''' cleared, so calling it twice lists the printers twice. Any exception is reported as the
    ''' print spooler not running.
    ''' </summary>
    Public Sub colocar_impresoras(ByRef combo_impresoras As System.Windows.Forms.ComboBox)

        Try
            Dim printSettings As New Printing.PrinterSettings

            For Each strPrintr$ In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                combo_impresoras.Items.Add(strPrintr$.ToString)
            Next
            combo_impresoras.Text = printSettings.PrinterName
            printSettings = Nothing

            GC.Collect()
        Catch ex As Exception
            MessageBoxes.Show("Por favor verifique que tenga el servicio de" & vbNewLine & _
                                            "Cola de impresión de Windows iniciado.", "No se encontrarón impresoras habilitadas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Same logic as the ComboBox overload, for the DotNetBar ComboBoxEx control.
    ''' </summary>
    Public Sub colocar_impresoras(ByRef combo_impresoras As DevComponents.DotNetBar.Controls.ComboBoxEx)

        Try
            Dim printSettings As New Printing.PrinterSettings

            For Each strPrintr$ In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                combo_impresoras.Items.Add(strPrintr$.ToString)
            Next
            combo_impresoras.Text = printSettings.PrinterName
            printSettings = Nothing

            GC.Collect()
        Catch ex As Exception
            MessageBoxes.Show("Por favor verifique que tenga el servicio de" & vbNewLine & _
                                           "Cola de impresión de Windows iniciado.", "No se encontrarón impresoras habilitadas", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Turns each character of the RFC into its character code followed by "&amp;/", then encrypts
    ''' the result. Example: "AB" becomes "65&amp;/66&amp;/" before EncriptarCadena. Digits, "&amp;"
    ''' and "/" must be in patron_busqueda to be substituted; otherwise they pass through unchanged.
    ''' </summary>
    Public Function CrearLicencia(ByVal rfc As String) As String
        Dim cadena As String = ""
        Dim indice As Integer

        For indice = 0 To rfc.Length - 1
            cadena += Asc(rfc(indice)) & "&/"
        Next

        Return EncriptarCadena(cadena)

    End Function

    ''' <summary>
    ''' Left-pads numero with zeros to a width of ceros digits. The loop tests thresholds
    ''' 10^(ceros-1), 10^(ceros-2), … 1, and the first one numero reaches fixes the padding at a-1
    ''' zeros. Example: numero=45, ceros=4 fails 1000 and 100, passes 10 at a=3, and gives "0045".
    ''' Numbers wider than ceros come back unpadded: 12345 gives "12345". Values below 1 match no
    ''' threshold, so the initial value, ceros-1 zeros followed by "1", is returned.
    ''' </summary>
    Public Function llena_ceros(ByVal numero As Integer, ByVal ceros As Integer) As String

        Dim resultado As String

        resultado = coloca_ceros(ceros - 1) & "1"

        For a = 1 To ceros Step 1
            Dim a1 As String = "1" & coloca_ceros(ceros - a)
            If numero >= CType(a1, Integer) Then
                resultado = coloca_ceros(a - 1) & numero.ToString()
                Exit For
            End If
        Next

        Return resultado

    End Function

    ''' <summary>
    ''' Returns numero_ceros zeros, or "" when the count is zero or negative.
    ''' </summary>
    Private Function coloca_ceros(ByVal numero_ceros As Integer) As String

        Dim resultado As String = ""

        For indice = 1 To numero_ceros
            resultado = resultado & "0"
        Next

        Return resultado

    End Function

    ''' <summary>
    ''' Returns numero_espacios spaces, or "" when the count is zero or negative.
    ''' </summary>
    Private Function coloca_espacios(ByVal numero_espacios As Integer) As String

        Dim resultado As String = ""

        For indice = 1 To numero_espacios
            resultado = resultado & " "
        Next

        Return resultado

    End Function

    ''' <summary>
    ''' Replaces the whole CODIGOPOSTAL table with the rows of an Excel workbook that has one sheet
    ''' per state. Returns "exito" on success, the connector's error text on failure, or a fixed
    ''' message when the configured connection type is not SQL Server.
    ''' </summary>
    Public Function importar_codigos_postales(ByVal rutaDeArchivo As String) As String

        Dim bd As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim result As String


        Select Case CType(My.Settings.TipoConexion, Integer)

            Case tipo_de_conexion.SQL_Server

                ' OPENROWSET needs ad hoc distributed queries enabled on the server, and that
                ' option is only visible once advanced options are on, hence the two calls in this
                ' order.
                bd.ejecuta_sentencia("sp_configure 'show advanced options',1 reconfigure with override;")
                bd.ejecuta_sentencia("sp_configure 'Ad Hoc Distributed Queries',1 reconfigure with override;")
                ' The path is embedded inside a quoted SQL literal, so each single quote is
                ' doubled to keep the literal intact.
                rutaDeArchivo = Replace(rutaDeArchivo, "'", "''")
                Dim sentencia As String
                ' Statements are joined with "|" as the separator handed to ejecuta_transaccion.
                ' DELETE comes first so the table is emptied before the inserts. Each sheet is
                ' addressed with Jet's [SheetName$] form, so the workbook's sheet names must match
                ' these exactly, accents and underscores included, and their columns must line up
                ' with CODIGOPOSTAL because the inserts use SELECT *.
                sentencia = "DELETE FROM CODIGOPOSTAL"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Aguascalientes$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Baja_California$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Baja_California_Sur$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Campeche$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Coahuila_de_Zaragoza$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Colima$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Chiapas$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Chihuahua$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Distrito_Federal$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Durango$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Guanajuato$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Guerrero$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Hidalgo$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Jalisco$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [México$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Michoacán_de_Ocampo$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Morelos$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Nayarit$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Nuevo_León$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Oaxaca$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Puebla$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Querétaro$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Quintana_Roo$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [San_Luis_Potosí$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Sinaloa$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Sonora$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Tabasco$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Tamaulipas$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Tlaxcala$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Veracruz_de_Ignacio_de_la_Llave$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Yucatán$])"
                sentencia += "|INSERT INTO CODIGOPOSTAL SELECT * FROM OPENROWSET('Microsoft.Jet.OLEDB.4.0', " & _
                    "'Excel 8.0;Database=" & rutaDeArchivo & "', [Zacatecas$])"

                bd.ejecuta_transaccion(sentencia)
                ' Success is judged only by the connector reporting an empty error message after
                ' the transaction.
                If bd.mensaje_de_error = "" Then
                    result = "exito"
                Else
                    result = bd.mensaje_de_error
                End If

            Case Else
                result = "No existe importación para este tipo de conexión"
        End Select

        ' Dispose runs on both branches. The Else branch creates the connector without issuing any
        ' statement.
        bd.Dispose()
        GC.Collect()

        Return result

    End Function

    ''' <summary>
    ''' Shows a warning and returns False for non-numeric text or negative values. Zero is accepted
    ''' despite the message's wording.
    ''' </summary>
    Public Function validar_numero_positivo(ByVal texto As String) As Boolean

        If Not (IsNumeric(texto)) Then
            MessageBoxes.Show("El campo debe ser numérico", "Formato inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        If CType(texto, Double) < 0 Then
            MessageBoxes.Show("El valor debe ser mayor a 0", "Valor incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Checks only that IsNumeric accepts the text. Sign and range are not checked.
    ''' </summary>
    Public Function validar_numero(ByVal texto As String) As Boolean

        If Not (IsNumeric(texto)) Then
            MessageBoxes.Show("El campo debe ser numérico", "Formato inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Rejects non-numeric text, negatives and values above limite. Both zero and limite itself
    ''' pass. nombre_limite only names the limit in the warning text.
    ''' </summary>
    Public Function validar_numero(ByVal texto As String, ByVal limite As Double, _
                                   ByVal nombre_limite As String) As Boolean

        If Not (IsNumeric(texto)) Then
            MessageBoxes.Show("El campo debe ser numérico", "Formato inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        If CType(texto, Double) < 0 Then
            MessageBoxes.Show("El campo debe ser mayor a 0", "Valor incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        If CType(texto, Double) > limite Then
            MessageBoxes.Show("El campo debe ser menor al " & nombre_limite, "Valor incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Accepts 0 through 100 inclusive. Non-numeric, negative or over-100 text shows its own
    ''' warning and returns False.
    ''' </summary>
    Public Function validar_procentaje(ByVal texto As String) As Boolean

        If Not (IsNumeric(texto)) Then
            MessageBoxes.Show("El campo debe ser numérico", "Formato inválido", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        If CType(texto, Double) < 0 Then
            MessageBoxes.Show("El porcentaje debe ser mayor a 0", "Valor incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        If CType(texto, Double) > 100 Then
            MessageBoxes.Show("El porcentaje debe ser menor a 100", "Valor incorrecto", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Pattern: 3 or 4 letters from A–Z, Ñ or &amp;, then six date digits whose month starts with
    ''' 0–1 and day with 0–3, then two alphanumerics and a final digit or "A". That makes 12 or 13
    ''' characters in total. Example: "ABCD850101AB1" matches. The pattern is case-sensitive, so
    ''' lowercase input fails; callers should upper-case first.
    ''' </summary>
    Public Function validar_rfc(ByVal rfc As String) As Boolean

        Dim patron As String = "^[A-ZÑ&]{3,4}[0-9]{2}[0-1][0-9][0-3][0-9][A-Z0-9][A-Z0-9][0-9A]$"
        Dim exp As New Regex(patron)

        If exp.IsMatch(rfc) Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns False for blank paths and for files that do not exist. The ".xml" test searches
    ''' anywhere in the lowercased path, so "datos.xml.bak" also passes.
    ''' </summary>
    Private Function esArchivoValido(ByVal strArchivo As String) As Boolean
        If Trim(strArchivo) = "" Then Return False
        If Not File.Exists(strArchivo) Then Return False
        If strArchivo.ToLower.IndexOf(".xml") = -1 Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Overwrites any existing file (append is False) and writes with the system's default encoding
    ''' rather than UTF-8.
    ''' </summary>
    Private Sub grabar_archivo(ByVal ruta_de_arvhivo As String, ByVal cadena_de_texto As String)
        Dim objArchivo As New StreamWriter(ruta_de_arvhivo, False, System.Text.Encoding.Default)

        objArchivo.Write(cadena_de_texto)
        objArchivo.Flush()
        objArchivo.Close()
        objArchivo.Dispose()

        GC.Collect()
    End Sub

    ''' <summary>
    ''' Deletes each given file that exists and skips the missing ones. Errors from File.Delete,
    ''' such as a locked file, are not caught here.
    ''' </summary>
    Private Sub BorrarArchivos(ByVal fileCert As String, ByVal fileSD As String, ByVal fileCertPub As String, ByVal fileSDbin As String, _
                  ByVal fileCO As String, ByVal fileBat As String, ByVal fileResult As String)

        If File.Exists(fileCert) Then File.Delete(fileCert)
        If File.Exists(fileSD) Then File.Delete(fileSD)
        If File.Exists(fileCertPub) Then File.Delete(fileCertPub)
        If File.Exists(fileSDbin) Then File.Delete(fileSDbin)
        If File.Exists(fileCO) Then File.Delete(fileCO)
        If File.Exists(fileBat) Then File.Delete(fileBat)
        If File.Exists(fileResult) Then File.Delete(fileResult)
    End Sub

    ''' <summary>
    ''' Does not encode anything. It strips CR characters and rewraps already-encoded text into
    ''' 64-character lines joined by CRLF. Example: 130 characters give (129)\64=2, so lines of 64,
    ''' 64 and 2. Exactly 64 characters stay on one line, and an empty string returns "" because
    ''' -1\64 truncates to 0.
    ''' </summary>
    Private Function Base64(ByVal strTexto As String) As String
        Dim i As Integer, strLinea As String, iTotalLineas As Integer, SalidaBase64 As String
        strTexto = Replace(strTexto, vbCr, "")
        iTotalLineas = (strTexto.Length - 1) \ 64
        SalidaBase64 = ""

        For i = 0 To iTotalLineas
            strLinea = ""
            If i = iTotalLineas Then
                strLinea = strTexto.Substring(i * 64, strTexto.Length - (i * 64))
            Else
                strLinea = strTexto.Substring(i * 64, 64)
            End If


            If i = 0 Then
                SalidaBase64 = SalidaBase64 & strLinea
            Else
                SalidaBase64 = SalidaBase64 & vbCrLf & strLinea
            End If
        Next

        Return SalidaBase64
    End Function

    ''' <summary>
    ''' Sends CFD.xml from the application folder to the stamping service configured in My.Settings
    ''' and saves the stamped result as CFDITimbrado.xml in the same folder. The outcome is shown in
    ''' a message box, with the component's error text on failure.
    ''' </summary>
    Public Sub TimbrarCFDI()
        Dim ofTimbrador As New TimbradoRV.Timbrar

        'Parámetros del timbrado (puede dejarlos tal cual están aquí,
        'lo único que debe cambiar es el usuario y contraseña del
        'servicio web y las rutas en donde se encuentran los
        'archivos necesarios para el timbrado.)
        ofTimbrador.URLServicioDeTimbrado = My.Settings.URLServicioDeTimbrado
        ofTimbrador.UsuarioServicioWeb = "Tu_usuario"
        ofTimbrador.ContrasenaServicioWeb = "Tu_contraseña"
        ofTimbrador.RutaCFDOrigen = My.Application.Info.DirectoryPath & "\CFD.xml"
        ofTimbrador.RutaCFDDestino = My.Application.Info.DirectoryPath & "\CFDITimbrado.xml"
        ofTimbrador.TipoDeServicio = TimbradoRV.TiposDeServicio.TimbrarCFDI

        'Se hace del timbrado
        ofTimbrador.consumirServicio()

        ' EstadoActual must be read after consumirServicio and before Dispose, since it reflects
        ' the state of that call.
        If ofTimbrador.EstadoActual = TimbradoRV.EstadosProceso.OK Then
            'Ya se timbró el CFDI
            MessageBoxes.Show("El CFDI se timbró correctamente", "CFDI Timbrado", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            'Hubo un error al timbrar el CFDI
            MessageBoxes.Show("Ocurrió un error al timbrar este CFDI" & vbCrLf & _
            ofTimbrador.MensajeDeError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        'Se libera el objeto
        ofTimbrador.Dispose()
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Returns True at the first visible cell, outside the new-row placeholder, whose value prints
    ''' as an empty string, and selects that cell so the user can see it. Cells whose Value is
    ''' Nothing are skipped, while DBNull values print as "" and so count as empty.
    ''' </summary>
    Public Function CamposVaciosDgv(ByVal dgv As DevComponents.DotNetBar.Controls.DataGridViewX) As Boolean

        For Each row As DataGridViewRow In dgv.Rows
            If Not row.IsNewRow Then
                For Each Cell As DataGridViewCell In row.Cells
                    If Cell.OwningColumn.Visible = True Then
                        If Not Cell.Value Is Nothing Then
                            If Cell.Value.ToString = "" Then
                                Cell.Selected = True
                                Return True
                            End If
                        End If
                    End If
                Next
            End If
        Next

        Return False

    End Function

    ''' <summary>
    ''' Breaks cadena into lines of caracteres characters joined by CRLF, with no trailing CRLF. The
    ''' loop writes all full chunks except the last, and the final Substring appends the remaining 1
    ''' to caracteres characters. Example: 10 characters at width 4 give "abcd", "efgh", "ij", while
    ''' 8 characters give "abcd", "efgh". Empty input returns "". caracteres must be positive; zero
    ''' raises a divide-by-zero exception.
    ''' </summary>
    Public Function insertaLineasSimples(ByVal cadena As String, ByVal caracteres As Integer) As String
        Dim cadenaNueva As String = ""
        Dim lineaNueva As String = ""
        Dim origen As Integer = 0

        For x As Integer = 0 To (cadena.Length - 1) \ caracteres - 1
            cadenaNueva &= cadena.Substring(origen, caracteres)
            cadenaNueva &= vbCrLf
            origen += caracteres
        Next

        cadenaNueva &= cadena.Substring(origen, cadena.Length - (origen))
        Return cadenaNueva
    End Function

End Class

''' <summary>
''' Reads Excel workbooks through OLE DB, either one sheet's rows or the list of sheets. The
''' connection lives in the cnConexion field and is rebuilt on every call.
''' </summary>
Public Class clsFunctions

    Private dtTabla As DataTable
    Private drRednglon As DataRow
    Private daAdaptador As System.Data.OleDb.OleDbDataAdapter
    Private cnConexion As System.Data.OleDb.OleDbConnection
    Private sqldaAdaptador As System.Data.SqlClient.SqlDataAdapter
    Private sqlcnConexion As System.Data.SqlClient.SqlConnection
    Private strCadenadeConexion As String
    Private drFila As DataRow

    Private strStore As String
    Private strParametros() As String
    Private sqlTipo() As SqlDbType
    Private strValores() As String
    Private strParametrosSalida() As String
    Private sqlTipoSalida() As SqlDbType
    Private intAfectados As Integer
    Private Conexion As New SqlClient.SqlConnection
    Private cmdComando As New SqlClient.SqlCommand
    Private daAdaptador2 As New SqlClient.SqlDataAdapter
    Private drLector As SqlClient.SqlDataReader
    Private dsConjunto As DataSet
    Private strDato As String
    Private intFilasAfectadas As Integer

    Public CadenaConexion As String

    ''' <summary>
    ''' Loads every row of the sheet strNombre into a new DataTable. The name goes inside brackets,
    ''' so sheet names normally carry Jet's trailing "$". The provider is chosen from the last three
    ''' characters of the path: "xls" uses Jet and "lsx" (from .xlsx) uses ACE. Only those two
    ''' extensions are handled, and paths shorter than three characters throw from Substring. The
    ''' connection is closed even when Fill fails.
    ''' </summary>
    Public Function RetornaTablaExcel(ByVal strNombre As String, ByVal strPath As String) As DataTable
        dtTabla = New DataTable
        Dim intTipo As Integer = 0
        Dim strExt As String = strPath.Substring(strPath.Length - 3, 3).ToLower()
        If strExt = "xls" Then
            'Es un archivo E
            intTipo = 1
        ElseIf strExt = "lsx" Then
            intTipo = 2
        End If

        ConectarExcel(strPath, intTipo)
        cnConexion.Open()
        Try
            daAdaptador = New System.Data.OleDb.OleDbDataAdapter _
           ("Select * From [" & strNombre & "]", cnConexion)

            daAdaptador.Fill(dtTabla)
        Finally
            cnConexion.Close()
        End Try

        Return dtTabla

    End Function
    ''' <summary>
    ''' Returns the OLE DB schema table restricted to TABLE entries, whose TABLE_NAME column lists
    ''' the workbook's sheets in the form the other overload expects. Extension handling is the same
    ''' as the other overload. Errors during the schema read are swallowed and an empty DataTable is
    ''' returned.
    ''' </summary>
    Public Function RetornaTablaExcel(ByVal strPath As String) As DataTable
        dtTabla = New DataTable
        Dim intTipo As Integer = 0
        Dim strExt As String = strPath.Substring(strPath.Length - 3, 3).ToLower()
        If strExt = "xls" Then
            'Es un archivo E
            intTipo = 1
        ElseIf strExt = "lsx" Then
            intTipo = 2
        End If

        ConectarExcel(strPath, intTipo)
        cnConexion.Open()
        Try
            dtTabla = cnConexion.GetOleDbSchemaTable _
            (System.Data.OleDb.OleDbSchemaGuid.Tables, _
            New Object() {Nothing, Nothing, Nothing, "TABLE"})
            cnConexion.Close()
        Catch ex As Exception
            cnConexion.Close()
        End Try


        Return dtTabla

    End Function

    ''' <summary>
    ''' Builds the connection for the chosen provider: 1 means Jet for .xls, 2 means ACE for .xlsx,
    ''' and any other value leaves cnConexion as it was. HDR=Yes makes the first row supply column
    ''' names. The extended properties are wrapped in double quotes because they contain semicolons.
    ''' </summary>
    Private Sub ConectarExcel(ByVal strPath As String, ByVal intop As Integer)
        Try
            Select Case intop
                Case 1
                    strCadenadeConexion = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                    "Data Source=" & strPath & ";" & _
                    "Extended Properties=" & Chr(34) & "Excel 8.0;HDR=Yes;" & Chr(34)
                    cnConexion = New  _
                    System.Data.OleDb.OleDbConnection(strCadenadeConexion)

                Case 2

                    strCadenadeConexion = "Provider=Microsoft.ACE.OLEDB.12.0; Data Source = " & _
                   strPath & " ;Extended Properties=" & Chr(34) & "Excel 12.0;HDR=Yes;" & Chr(34) & " "
                    cnConexion = New  _
                   System.Data.OleDb.OleDbConnection(strCadenadeConexion)

            End Select
        Catch ex As Exception
            cnConexion.Close()
        End Try


    End Sub

    Public Enum TipoRespuestaSP
        Tabla
        Entero
        Cadena
    End Enum

End Class

''' <summary>
''' String extensions that strip or normalise characters before text is shown, compared or stored.
''' </summary>
Module StringExtensions
    ''' <summary>
    ''' Removes control characters 0x00–0x08 and 0x0E–0x1F while keeping tab, LF, VT, FF and CR
    ''' (0x09–0x0D). Null or empty input is returned unchanged.
    ''' </summary>
    <System.Runtime.CompilerServices.ExtensionAttribute()> _
    Public Function Limpiar(ByVal cadena As String) As String
        If Not String.IsNullOrEmpty(cadena) Then
            Return Regex.Replace(cadena, _
                     "[\x00-\x08\x0e-\x1f]", "")
        Else
            Return cadena
        End If
    End Function

    ''' <summary>
    ''' After the same control-character removal, each remaining whitespace character, line breaks
    ''' included, becomes one space. Runs are not collapsed, so "a\r\nb" becomes "a  b".
    ''' </summary>
    <System.Runtime.CompilerServices.ExtensionAttribute()> _
    Public Function LimpiarEsp(ByVal cadena As String) As String
        If Not String.IsNullOrEmpty(cadena) Then
            cadena = Regex.Replace(cadena, _
                         "[\x00-\x08\x0e-\x1f]", "")
            Return Regex.Replace(cadena, "\s", " ")
        Else
            Return cadena
        End If
    End Function


    ''' <summary>
    ''' Prepares text for a SQL literal: removes control characters, doubles single quotes, and
    ''' turns whitespace other than CR and LF into spaces, so line breaks survive. Example: "a'b\tc"
    ''' becomes "a''b c". Null or empty input is returned as given.
    ''' </summary>
    <System.Runtime.CompilerServices.ExtensionAttribute()> _
    Public Function LimpiarBD(ByVal cadena As String) As String
        If (Not String.IsNullOrEmpty(cadena)) Then
            cadena = Regex.Replace(cadena, "[\x00-\x08\x0e-\x1f]", "")
            Dim sb As New System.Text.StringBuilder(cadena)
            cadena = Regex.Replace(sb.Replace("'", "''").ToString(), "[^\S\r\n]", " ")

        End If
        Return cadena
    End Function
End Module
