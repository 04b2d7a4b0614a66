''' <summary>
''' Shows the outcome of a data import in a read-only text box and can save it as a text log. The
''' list overload of mostrarResultados shows error messages and hides the save button. The DataTable
''' overload stores the import log rows, timings and per-table counts in fields, then writes a
''' summary into the text box. guardarArchivoLog reads both the stored DataTable and the text box,
''' so saving only works after the DataTable overload has run.
''' </summary>
Public Class frmImportacionResultados

    ''' <summary>
    ''' Import log rows. Only the DataTable overload of mostrarResultados sets this field, and
    ''' guardarArchivoLog reads it. In the list mode it stays Nothing, which is why that mode hides
    ''' the save button.
    ''' </summary>
    Dim _resultados As DataTable

    ''' <summary>
    ''' Database paths received from the caller; in this form they are used only to build the two
    ''' connectors.
    ''' </summary>
    Dim _NuevaRuta As String
    Dim _RutaAnterior As String

    ''' <summary>
    ''' Timing values are kept as the strings the caller passed and are shown verbatim, with no
    ''' parsing or formatting.
    ''' </summary>
    Dim _tiempo_inicio As String
    Dim _tiempo_final As String
    Dim _tiempo_total As String

    ''' <summary>
    ''' Each total/imp pair holds the records found and the records imported for one table. They are
    ''' only formatted as "imported of total" in the summary.
    ''' </summary>
    Dim _totalTIPOPROD As Integer
    Dim _impTIPOPROD As Integer

    Dim _totalREGIMEN As Integer
    Dim _impREGIMEN As Integer

    Dim _totalEMPRESAS As Integer
    Dim _impEMPRESAS As Integer

    Dim _totalSMTP As Integer
    Dim _impSMTP As Integer

    Dim _totalSERIES As Integer
    Dim _impSERIES As Integer

    Dim _totalOFREGIMENEMPRESA As Integer
    Dim _impOFREGIMENEMPRESA As Integer

    Dim _totalTIPOCOMPROBANTE As Integer
    Dim _impTIPOCOMPROANTE As Integer

    Dim _totalOF_TIPOUSUARIO As Integer
    Dim _impOF_TIPOUSUARIO As Integer

    Dim _totalOF_USUARIO As Integer
    Dim _impOF_USUARIO As Integer

    Dim _totalPRODUCTOS As Integer
    Dim _impPRODUCTOS As Integer

    Dim _totalCLIENTES As Integer
    Dim _impCLIENTES As Integer

    Dim _totalOF_FOLIO As Integer
    Dim _impOF_FOLIO As Integer


    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private Sub Resultados_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' The last list element is treated as a summary line and the others as error messages.
    ''' Example: with 4 items the label reads "3 errores", item 3 goes to lblTitulo3 and items 0 to
    ''' 2 are appended. An empty list makes Item(-1) throw.
    ''' </summary>
    Public Sub mostrarResultados(ByVal listString As List(Of String))
        ' No log table exists in this mode, so the save button is hidden to keep guardarArchivoLog
        ' from reading an empty _resultados.
        Me.btnGuardar.Visible = False
        Me.lblTitulo1.Text = "Resultados de importación"
        Me.lblTitulo2.Text = (listString.Count - 1).ToString & " errores al importar."
        Me.lblTitulo3.Text = listString.Item(listString.Count - 1)
        ' The list is passed by reference, so removing the summary also shortens the caller's list
        ' by one.
        listString.RemoveAt(listString.Count - 1)
        ' Messages are appended with &=, so any earlier text stays. Each message is preceded by a
        ' separator line and followed by a blank line.
        For Each s As String In listString
            Me.TextBoxX1.Text &= "-------------------------------------------------------------------------------------" & vbNewLine
            Me.TextBoxX1.Text &= s & vbNewLine & vbNewLine
        Next

    End Sub


    ''' <summary>
    ''' Every argument is copied into its field before the summary is built, so the save step later
    ''' finds the same data.
    ''' </summary>
    Public Sub mostrarResultados(ByVal resultados As DataTable, ByVal NuevaRuta As String, ByVal RutaAnterior As String, ByVal tiempo_inicio As String, ByVal tiempo_final As String, ByVal tiempo_total As String, ByVal totalTIPOPROD As Integer, ByVal impTIPOPROD As Integer, ByVal totalREGIMEN As Integer, ByVal impREGIMEN As Integer, ByVal totalEMPRESAS As Integer, ByVal impEMPRESAS As Integer, ByVal totalSMTP As Integer, ByVal impSMTP As Integer, ByVal totalSERIES As Integer, ByVal impSERIES As Integer, ByVal totalOFREGIMENEMPRESA As Integer, ByVal impOFREGIMENEMPRESA As Integer, ByVal totalTIPOCOMPROBANTE As Integer, ByVal impTIPOCOMPROANTE As Integer, ByVal totalOF_TIPOUSUARIO As Integer, ByVal impOF_TIPOUSUARIO As Integer, ByVal totalOF_USUARIO As Integer, ByVal impOF_USUARIO As Integer, ByVal totalPRODUCTOS As Integer, ByVal impPRODUCTOS As Integer, ByVal totalCLIENTES As Integer, ByVal impCLIENTES As Integer, ByVal totalOF_FOLIO As Integer, ByVal impOF_FOLIO As Integer)
        _resultados = resultados

        _NuevaRuta = NuevaRuta
        _RutaAnterior = RutaAnterior

        _tiempo_inicio = tiempo_inicio
        _tiempo_final = tiempo_final
        _tiempo_total = tiempo_total

        _totalTIPOPROD = totalTIPOPROD
        _impTIPOPROD = impTIPOPROD

        _totalREGIMEN = totalREGIMEN
        _impREGIMEN = impREGIMEN

        _totalEMPRESAS = totalEMPRESAS
        _impEMPRESAS = impEMPRESAS

        _totalSMTP = totalSMTP
        _impSMTP = impSMTP

        _totalSERIES = totalSERIES
        _impSERIES = impSERIES

        _totalOFREGIMENEMPRESA = totalOFREGIMENEMPRESA
        _impOFREGIMENEMPRESA = impOFREGIMENEMPRESA

        _totalTIPOCOMPROBANTE = totalTIPOCOMPROBANTE
        _impTIPOCOMPROANTE = impTIPOCOMPROANTE

        _totalOF_TIPOUSUARIO = totalOF_TIPOUSUARIO
        _impOF_TIPOUSUARIO = impOF_TIPOUSUARIO

        _totalOF_USUARIO = totalOF_USUARIO
        _impOF_USUARIO = impOF_USUARIO

        _totalPRODUCTOS = totalPRODUCTOS
        _impPRODUCTOS = impPRODUCTOS

        _totalCLIENTES = totalCLIENTES
        _impCLIENTES = impCLIENTES

        _totalOF_FOLIO = totalOF_FOLIO
        _impOF_FOLIO = impOF_FOLIO

        ' Both connectors take the connection type from My.Settings, cast to the library's enum,
        ' and are disposed once the summary text is written.
        Dim conectorViejo As New clsConectorBD.clsConectorBD(_NuevaRuta, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))
        Dim conector As New clsConectorBD.clsConectorBD(_RutaAnterior, CType(My.Settings.TipoConexion, clsConectorBD.clsConectorBD.tipo_de_conexion))

        ' This uses = rather than &=, so it replaces any earlier content. Each line reads imported
        ' then total, e.g. imp 8 and total 10 give "Se importaron 8 de 10".
        Me.TextBoxX1.Text = "Fecha - Hora de inicio: " & _tiempo_inicio & _
            vbNewLine & "Fecha - Hora final: " & _tiempo_final & _
            vbNewLine & "Tiempo total transcurrido: " & _tiempo_total & _
            vbNewLine & vbNewLine & "Tipos de productos: Se importaron " & _impTIPOPROD.ToString & " de " & _totalTIPOPROD.ToString & _
            vbNewLine & "Regímenes fiscales: Se importaron " & _impREGIMEN.ToString & " de " & _totalREGIMEN.ToString & _
            vbNewLine & "Empresas: Se importaron " & _impEMPRESAS.ToString & " de " & _totalEMPRESAS.ToString & _
            vbNewLine & "SMTP: Se importaron " & _impSMTP.ToString & " de " & _totalSMTP.ToString & _
            vbNewLine & "Series: Se importaron " & _impSERIES.ToString & " de " & _totalSERIES.ToString & _
            vbNewLine & "Regímenes de empresas: Se importaron " & _impOFREGIMENEMPRESA.ToString & " de " & _totalOFREGIMENEMPRESA.ToString & _
            vbNewLine & "Tipos de usuarios: Se importaron " & _impOF_TIPOUSUARIO.ToString & " de " & _totalOF_TIPOUSUARIO.ToString & _
            vbNewLine & "Usuarios: Se importaron " & _impOF_USUARIO.ToString & " de " & _totalOF_USUARIO.ToString & _
            vbNewLine & "Productos: Se importaron " & _impPRODUCTOS.ToString & " de " & _totalPRODUCTOS.ToString & _
            vbNewLine & "Clientes: Se importaron " & _impCLIENTES.ToString & " de " & _totalCLIENTES.ToString & _
            vbNewLine & "Facturas: Se importaron " & _impOF_FOLIO.ToString & " de " & _totalOF_FOLIO.ToString

        conectorViejo.Dispose()
        conector.Dispose()

    End Sub

    Private Sub guardarArchivoLog()

        Dim saveFileDialog1 As New SaveFileDialog()
        saveFileDialog1.Filter = "Archivos de Resultados txt|*.txt"
        saveFileDialog1.Title = "Guardar resultados"
        ' The default name is day-month-year, with two digits for the day and month and four for
        ' the year. Day 5 of month 3 therefore starts "Resultados 05-03-".
        saveFileDialog1.FileName = "Resultados " & Date.Now.Day.ToString("00") & "-" & Date.Now.Month.ToString("00") & "-" & Date.Now.Year.ToString("0000")

        ' The file is written only when the user confirms the dialog; cancelling writes nothing
        ' and shows no message.
        If saveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim sw As System.IO.StreamWriter
            ' A StreamWriter opened on a path creates the file or overwrites an existing one.
            sw = New System.IO.StreamWriter(saveFileDialog1.FileName)

            sw.WriteLine("Resultados de Importación")
            ' This timestamp is the moment of saving, not the import start or end, which appear
            ' later in the copied summary.
            sw.WriteLine("Fecha - Hora: " & Date.Now.Date & " - " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000"))
            sw.WriteLine("Empresa: COMERCIAL EJEMPLO SA DE CV")
            sw.WriteLine("--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------")
            sw.WriteLine("Estatus | ID        | Fecha - Hora               | Proceso")
            sw.WriteLine("--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------")

            ' Columns are read by position: 0 is an id, 1 the process text, 2 a status code and 3
            ' a date-time. The id goes through CInt and is padded to six digits, e.g. 42 becomes
            ' "000042".
            For i As Integer = 0 To Me._resultados.Rows.Count - 1
                ' Only status 0 counts as OK; any other value, negative included, is written as
                ' Error.
                If CInt(Me._resultados.Rows(i).Item(2)) = 0 Then
                    sw.WriteLine("OK      | " & CInt(Me._resultados.Rows(i).Item(0).ToString).ToString("000000") + "    | " + Me._resultados.Rows(i).Item(3).ToString + "    | " + Me._resultados.Rows(i).Item(1).ToString)
                Else
                    sw.WriteLine("Error   | " & CInt(Me._resultados.Rows(i).Item(0).ToString).ToString("000000") + "    | " + Me._resultados.Rows(i).Item(3).ToString + "    | " + Me._resultados.Rows(i).Item(1).ToString)
                End If
                sw.WriteLine("--------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------")

            Next
            ' The text box content is appended after the rows, so the file gets exactly the
            ' summary the DataTable overload wrote.
            sw.WriteLine(vbNewLine & "RESULTADOS" & vbNewLine)
            sw.WriteLine(Me.TextBoxX1.Text)
            sw.Close()

            ' The confirmation appears only after the writer is closed on the OK path.
            MessageBoxes.Show("Archivo guardado con éxito", "Mensaje", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub btnGuardar_Click(sender As System.Object, e As System.EventArgs) Handles btnGuardar.Click
        guardarArchivoLog()
    End Sub

    Private Sub btnSalir_Click(sender As System.Object, e As System.EventArgs) Handles btnSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every key press is marked handled, so typed characters never reach the box and the summary
    ''' stays as built.
    ''' </summary>
    Private Sub TextBoxX1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxX1.KeyPress
        e.Handled = True
    End Sub

End Class
