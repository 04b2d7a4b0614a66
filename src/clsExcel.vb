' Moves tabular data between DataTables and Excel workbooks. ExportExcel drives Excel through COM.
' The user picks a file, column names fill row 1 and each DataRow fills a row below, then the
' workbook is saved and the COM objects are closed and released. Both RetornaTablaExcel overloads
' read a workbook back through OLE DB: the path's ending picks a provider in ConectarExcel, which
' stores the connection in cnConexion, then a SELECT on one sheet fills dtTabla. Export exceptions
' raised inside its Try go to strError, while read exceptions propagate.
Imports Microsoft.Office.Interop.Excel
Public Class clsExcel
    Private strCadenadeConexion As String
    Private dtTabla As System.Data.DataTable
    Private drRednglon As DataRow
    Private daAdapter As OleDb.OleDbDataAdapter
    Private cnConexion As OleDb.OleDbConnection
    Public strError As String = ""
    ''' <summary>
    ''' Only the field references are dropped; cnConexion is not closed here.
    ''' </summary>
    Public Sub Dispose()
        strCadenadeConexion = Nothing
        strCadenadeConexion = Nothing
        dtTabla = Nothing
        drRednglon = Nothing
        daAdapter = Nothing
        cnConexion = Nothing
    End Sub
    Public Sub ExportExcel(ByVal tabla As System.Data.DataTable)
        Dim objExcel As Application
        Dim objLibro As Workbook
        Dim objHoja As Worksheet
        objExcel = New Application
        objLibro = New Workbook
        objHoja = New Worksheet
        Dim filaInicio As Object
        Dim columnaInicio As Integer
        Dim Fila As Long
        Dim archivo As String
        filaInicio = Reflection.Missing.Value
        archivo = String.Empty

        Dim saveDialog As New SaveFileDialog
        Dim newtabla As New System.Data.DataTable


        saveDialog.DefaultExt = "xls"
        saveDialog.Filter = "Microsoft Excel|*.xls"
        saveDialog.InitialDirectory = System.Windows.Forms.Application.StartupPath

        ' If the dialog is cancelled, nothing is written and strError keeps its previous value.
        If saveDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Try
                objExcel = New Application

                ' Missing.Value as the template gives a workbook with Excel's default sheets, and
                ' Sheets.Add with no arguments inserts one more before the active sheet.
                objLibro = objExcel.Workbooks.Add(filaInicio)

                objLibro.Sheets.Add()

                objHoja = objLibro.Worksheets(1)

                ' Data starts at row 2 because row 1 holds the headers, and Excel cells are
                ' 1-based.
                Fila = 2
                columnaInicio = 1

                'Encabezado
                For Each col As DataColumn In tabla.Columns()
                    objHoja.Cells(1, columnaInicio) = col.ColumnName
                    columnaInicio += 1
                Next

                'Contenido del Reporte
                For Each row As DataRow In tabla.Rows()
                    columnaInicio = 1
                    For Each col As DataColumn In tabla.Columns()
                        ' DataRow items are 0-based, so for three columns, cells 1 to 3 take items
                        ' 0 to 2.
                        objHoja.Cells(Fila, columnaInicio) = row.Item(columnaInicio - 1)
                        columnaInicio += 1
                    Next
                    Fila += 1
                Next

                ' "report.xlsx" becomes "report.xls", matching the .xls filter.
                archivo = Replace(saveDialog.FileName, ".xlsx", ".xls")

                ' Missing.Value fills the optional SaveAs arguments so Excel applies its defaults.
                objLibro.SaveAs(archivo, filaInicio, filaInicio, filaInicio, filaInicio, filaInicio, XlSaveAsAccessMode.xlNoChange, , filaInicio, filaInicio, filaInicio, filaInicio)

            Catch ex As Exception
                strError = ex.Message
            Finally
                ' These run even after a failure, so the workbook is closed, Excel is quit and the
                ' references are released.
                objLibro.Close()
                objExcel.Quit()
                releaseObject(objExcel)
                releaseObject(objLibro)
                releaseObject(objHoja)
            End Try
        End If

    End Sub
    Public Function RetornaTablaExcel(ByVal strSheetName As String, ByVal strPath As String) As System.Data.DataTable

        ' A new table is made on each call, so a table returned earlier is not refilled by later
        ' reads.
        dtTabla = New System.Data.DataTable

        Dim ver As Integer = 0

        ' Only the last three characters are checked, and the match ignores case. ".xls"
        ' gives 1 and ".xlsx" ends in "lsx", giving 2. Any other ending leaves 0, so no new
        ' connection is built. Paths shorter than three characters throw here.
        Dim extn As String = strPath.Substring(strPath.Length - 3, 3).ToLowerInvariant()

        If extn = "xls" Then
            ver = 1
        ElseIf extn = "lsx" Then
            ver = 2
        End If
        ConectarExcel(strPath, ver)
        ' The open happens before the Try, so an open failure skips Close; once open, Finally
        ' closes it even if the query fails.
        cnConexion.Open()
        Try
            ' The sheet name is used exactly as given, so it normally needs the trailing "$", e.g.
            ' "Sheet1$".
            daAdapter = New OleDb.OleDbDataAdapter("Select * From [" & strSheetName & "]", cnConexion)
            daAdapter.Fill(dtTabla)
        Finally
            cnConexion.Close()
        End Try

        Return dtTabla

    End Function
    Public Function RetornaTablaExcel(ByVal strPath As String) As System.Data.DataTable

        dtTabla = New System.Data.DataTable

        'version de excel 0:ninguna 1:2003 2:2007
        Dim ver As Integer = 0

        Dim extn As String = strPath.Substring(strPath.Length - 3, 3).ToLowerInvariant()

        If extn = "xls" Then
            ver = 1
        ElseIf extn = "lsx" Then
            ver = 2
        End If

        ConectarExcel(strPath, ver)
        cnConexion.Open()
        Try
            ' The first row's TABLE_NAME is taken, so the sheet read is whichever the provider
            ' lists first.
            Dim table As System.Data.DataTable = cnConexion.GetSchema("Tables")
            Dim TableName As String = table.Rows(0)("TABLE_NAME").ToString()
            daAdapter = New OleDb.OleDbDataAdapter("Select * From [" & TableName & "]", cnConexion)
            daAdapter.Fill(dtTabla)
        Finally
            cnConexion.Close()
        End Try

        Return dtTabla

    End Function
    Private Sub ConectarExcel(ByVal strPath As String, ByVal intop As Integer)
        Try
            ' HDR=Yes turns the first row into column names. Any other intop leaves cnConexion as
            ' it was.
            Select Case intop
                Case 1  'excel 2003
                    strCadenadeConexion = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strPath & ";Extended Properties=" & Chr(34) & "Excel 8.0;HDR=Yes;" & Chr(34)
                    cnConexion = New OleDb.OleDbConnection(strCadenadeConexion)

                Case 2  'excel 2007
                    strCadenadeConexion = "Provider=Microsoft.ACE.OLEDB.12.0; Data Source = " & strPath & " ;Extended Properties=" & Chr(34) & "Excel 12.0;HDR=Yes;" & Chr(34) & " "
                    cnConexion = New OleDb.OleDbConnection(strCadenadeConexion)
            End Select
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Failures are swallowed and GC.Collect runs on every call; clearing obj only affects the
    ''' ByVal copy.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub
End Class
