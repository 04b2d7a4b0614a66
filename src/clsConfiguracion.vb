Imports System.IO
Imports System.Text

''' <summary>
''' The program's settings store. The variables live in memory and in the file Configuracion.txt
''' beside the exe, one "NOMBRE=valor" a line. cargarConfiguracionArchivo reads the file (a missing
''' file is written with the defaults), GuardarVariable changes a value in memory only and
''' GuardarConfiguracionArchivo writes every value back to the file.
''' </summary>
Public Class clsConfiguracion

    ''' <summary>
    ''' Editions of the program, the values of My.Settings.TipoVersion.
    ''' </summary>
    Public Enum tipoDeVersion As Integer
        Gratuito = 1
        Estandar = 2
        Empresarial = 3
    End Enum

    ''' <summary>
    ''' The last error of a web or PDF service call; the licence loader reads it.
    ''' </summary>
    Public Shared _MensajeError As String = ""

    Private Shared variables As Dictionary(Of String, String)

    Private Shared ReadOnly Property rutaArchivo() As String
        Get
            Return Path.Combine(My.Application.Info.DirectoryPath, "Configuracion.txt")
        End Get
    End Property

    ''' <summary>
    ''' The default value of every variable, in the order they are written to the file.
    ''' </summary>
    Private Shared Function valoresIniciales() As Dictionary(Of String, String)
        Dim valores As New Dictionary(Of String, String)
        valores.Add("TASA_IVA", "16")
        valores.Add("TASA_ISR_RET", "10")
        valores.Add("TASA_IVA_RET", "10.67")
        valores.Add("TASA_IVA_FLET", "4.0")
        valores.Add("TASA_ISH", "3")
        valores.Add("TASA_5MIL", "0.5")
        valores.Add("TASA_IEPS", "0")
        valores.Add("PLANTILLA_FACTURA", "")
        valores.Add("DECIMALES_TOTAL", "2")
        valores.Add("INCLUIR_IVA", "False")
        valores.Add("INCLUIR_IEPS", "False")
        valores.Add("INCLUIR_ISH", "False")
        valores.Add("MOSTRAR_DIAS", "False")
        valores.Add("MOSTRAR_ISH", "False")
        valores.Add("MOSTRAR_5MIL", "False")
        valores.Add("MOSTRAR_PROPINA", "False")
        valores.Add("MOSTRAR_ORDEN_COMPRA", "False")
        valores.Add("MOSTRAR_DIAS_RENTA", "False")
        valores.Add("MOSTRAR_IMPLOCS", " ")
        valores.Add("TOTAL_EDIT_CONST", "False")
        valores.Add("AUTO_MAIL", "False")
        valores.Add("AUTO_PDF", "False")
        valores.Add("AUTO_IMPRIMIR", "False")
        valores.Add("TICKET", "False")
        valores.Add("TICKET_ANTIGUO", "False")
        valores.Add("IMPRESORA", "False")
        valores.Add("ESTILO", "Default")
        valores.Add("AUTENTICACION", "False")
        valores.Add("LICENCIA_REGISTRADA", "False")
        valores.Add("CARPETAS_ORGANIZADAS", "False")
        Return valores
    End Function

    ''' <summary>
    ''' Returns the value of a variable; one not in the file gets its default, an unknown name "".
    ''' </summary>
    Public Shared Function LeerVariable(ByVal nombre As String) As String
        If variables Is Nothing Then cargarConfiguracionArchivo()
        If variables.ContainsKey(nombre) Then Return variables(nombre)
        Return ""
    End Function

    ''' <summary>
    ''' Changes a value in memory; GuardarConfiguracionArchivo writes it to the file.
    ''' </summary>
    Public Shared Sub GuardarVariable(ByVal nombre As String, ByVal valor As String)
        If variables Is Nothing Then cargarConfiguracionArchivo()
        variables(nombre) = valor
    End Sub

    ''' <summary>
    ''' Loads the defaults and then the values of the file over them. Without a file the defaults
    ''' are written to a new one. A file that can't be read or written leaves the defaults in
    ''' memory and the reason in the error log.
    ''' </summary>
    Public Shared Sub cargarConfiguracionArchivo()
        variables = valoresIniciales()
        Try
            If File.Exists(rutaArchivo) Then
                For Each linea As String In File.ReadAllLines(rutaArchivo, Encoding.UTF8)
                    Dim posicion As Integer = linea.IndexOf("="c)
                    If posicion > 0 Then
                        variables(linea.Substring(0, posicion).Trim) = linea.Substring(posicion + 1)
                    End If
                Next
            Else
                GuardarConfiguracionArchivo()
            End If
        Catch ex As Exception
            MessageBoxes.Log("Error al leer la configuración", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Writes every variable to the file, replacing it.
    ''' </summary>
    Public Shared Sub GuardarConfiguracionArchivo()
        If variables Is Nothing Then variables = valoresIniciales()
        Dim contenido As New StringBuilder
        For Each variable As KeyValuePair(Of String, String) In variables
            contenido.Append(variable.Key).Append("=").Append(variable.Value).AppendLine()
        Next
        File.WriteAllText(rutaArchivo, contenido.ToString, Encoding.UTF8)
    End Sub

    ''' <summary>
    ''' Puts every variable back to its default and writes them to the file.
    ''' </summary>
    Public Shared Sub valoresPredeterminados()
        variables = valoresIniciales()
        GuardarConfiguracionArchivo()
    End Sub

End Class
