' Wraps the SqlClient, MySQL, OLE DB and ODBC providers behind one class whose methods take SQL
' text and return DataTables, a DataRow, a scalar or nothing. The provider comes from the type and
' connection string given to the constructor, except where a method takes its own. Each call that
' reaches the database opens a connection and releases it before returning. Most failures are
' caught into mensaje_de_error, and numero_de_renglones holds a count whose meaning differs by
' method, so callers read both after each call. agregar_sentencia queues the SELECTs that
' llenar_tabla_dataset(DataSet) loads, and agrega_parametro queues the parameters that the
' stored-procedure methods send.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Namespace clsConectorBD
''' <summary>
''' One instance keeps the outcome of its last call in shared fields (error text, row count, last
''' identity), so each call overwrites what the previous one left, and concurrent calls on one
''' instance would mix their results. Dispose blanks these fields and releases the parameter table,
''' after which the instance cannot be used again.
''' </summary>
Public Class clsConectorBD

    Implements System.IDisposable

#Region "Declaraciones"
    ''' <summary>
    ''' Set once by the constructor and read by every method that does not take its own connection
    ''' string. genera_cadena_conexion builds a string but does not store it here.
    ''' </summary>
    Private strCadenaConexion As String
    ''' <summary>
    ''' Outcome of the last call. Most methods set it to "" on entry. When they catch an exception
    ''' they set it to the exception's message, followed by a line feed, "Error interno: " and the
    ''' inner message when there is one. An empty value therefore means success only for methods
    ''' that reset it: ejecutar_sp_remoto and both leer_sp_remoto overloads write it only on
    ''' failure.
    ''' </summary>
    Private strError As String
    ''' <summary>
    ''' Chooses the branch in each Select Case. A value that matches no member, such as 0 after
    ''' Dispose, falls to Case Else or, where a method has none, to no action.
    ''' </summary>
    Private intTipoDeConexion As tipo_de_conexion
    ''' <summary>
    ''' -1 means no count is known. Query methods set it to the rows returned, ejecuta_sentencia and
    ''' ejecuta_sentencia_remota to the rows affected, and ejecutar_escalar and obtener_renglon to 1
    ''' on success. The transaction methods leave it at -1.
    ''' </summary>
    Private intNumeroRenglones As Integer
    ''' <summary>
    ''' Queued SELECTs, keyed by the name of the DataTable each will fill. SortedList keeps the keys
    ''' ordered and refuses duplicates, so tables load in key order rather than in the order they
    ''' were added, and queuing a name twice throws. Nothing removes entries, so they stay queued
    ''' for every later llenar_tabla_dataset(DataSet) call.
    ''' </summary>
    Private colSentencias As New SortedList(Of String, String)
    ''' <summary>
    ''' Backing field of id. ejecuta_transaccion_id writes it through Me._id because that method's
    ''' local _id hides it.
    ''' </summary>
    Private _id As String

    ''' <summary>
    ''' The numbers start at 1, so 0, the default value of an Integer, is not a member and matches
    ''' no Case in any of the methods.
    ''' </summary>
    Public Enum tipo_de_conexion As Integer
        SQL_Server = 1
        mySQL = 2
        oleDB = 3
        Odbc = 4
    End Enum


#End Region


#Region "Declaraciones de propiedades"
    ''' <summary>
    ''' Last identity read by ejecuta_transaccion_id on OLE DB or MySQL, as text. Nothing until then, and it
    ''' keeps its value across later calls.
    ''' </summary>
    Public ReadOnly Property id() As String
        Get
            Return _id
        End Get
    End Property

    Public ReadOnly Property cadena_de_Conexion() As String
        Get
            Return strCadenaConexion
        End Get
    End Property

    Public ReadOnly Property mensaje_de_error() As String
        Get
            Return strError
        End Get
    End Property

    Public ReadOnly Property numero_de_renglones() As Integer
        Get
            Return intNumeroRenglones
        End Get
    End Property

    ''' <summary>
    ''' Stored-procedure parameters waiting for the next ejecutar_sp, ejecutar_sp_remoto or
    ''' leer_sp_remoto call, one row per parameter. Only ejecutar_sp empties it, so parameters added
    ''' before a remote call are sent again on the call after it.
    ''' </summary>
    Dim _dtbParametros As DataTable

#End Region

    ''' <summary>
    ''' No connection is made here, so a wrong string or type shows up only when a method first
    ''' opens a connection. The row count starts at -1 and the error text at "", the same state a
    ''' successful call leaves.
    ''' </summary>
    Public Sub New(ByVal cadena_de_conexion As String, ByVal tipo_conexion As tipo_de_conexion)
        strCadenaConexion = cadena_de_conexion
        strError = ""
        intNumeroRenglones = -1
        intTipoDeConexion = tipo_conexion

        ' Columns.Add with only a name creates String columns. Each parameter's type and value are
        ' therefore kept as text until the stored-procedure methods read them back, the type
        ' through Enum.Parse.
        _dtbParametros = New DataTable
        _dtbParametros.Columns.Add("Nombre")
        _dtbParametros.Columns.Add("Tipo")
        _dtbParametros.Columns.Add("Valor")
    End Sub

    ''' <summary>
    ''' Returns a one-column table, nombre, suited to a pick list: a ' No seleccionado' row followed
    ''' by the sorted table names. On failure the table comes back empty, without even the
    ''' placeholder row, and mensaje_de_error holds the reason.
    ''' </summary>
    Public Function obtener_tablas() As DataTable
        Dim datatable_resultado As DataTable = Nothing
        ' The table is created before the Select, so every path returns a table rather than
        ' Nothing, including failures and unsupported types.
        Dim datatable_temporal As New DataTable("tabla_temporal")
        strError = ""
        Select Case intTipoDeConexion
            Case tipo_de_conexion.SQL_Server
                ' Each branch creates its own connection and adapter and disposes both before
                ' leaving its Case, so no connection stays open between calls.
                Dim sql_con As New SqlConnection(strCadenaConexion)
                ' The leading space makes the placeholder sort before any name, and UNION drops
                ' duplicate names, such as equal table names in two schemas. The other providers
                ' send the same text (MySQL casts to char, as its CAST has no varchar), so the source
                ' must expose INFORMATION_SCHEMA.TABLES. varchar(128) holds a whole sysname; varchar
                ' with no length would cut names at 30 characters.
                Dim str_sql As String = "SELECT ' No seleccionado' AS nombre UNION SELECT CAST(table_name as varchar(128)) AS nombre FROM INFORMATION_SCHEMA.TABLES ORDER BY nombre"

                Dim sql_da As New SqlDataAdapter(str_sql, sql_con)
                ' A CommandTimeout of 0 removes the time limit, so a slow catalog query keeps
                ' waiting instead of failing.
                sql_da.SelectCommand.CommandTimeout = 0
                Try
                    sql_con.Open()
                    sql_da.Fill(datatable_temporal)
                    sql_con.Close()
                Catch ex As Exception
                    ' Closing a connection that never opened does nothing, so the Catch can call
                    ' Close whichever step failed.
                    sql_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                sql_con.Dispose()
                str_sql = Nothing
                sql_da.Dispose()

            Case tipo_de_conexion.oleDB
                Dim oleDB_con As New OleDb.OleDbConnection(strCadenaConexion)
                Dim str_oleDB As String = "SELECT ' No seleccionado' AS nombre UNION SELECT CAST(table_name as varchar(128)) AS nombre FROM INFORMATION_SCHEMA.TABLES ORDER BY nombre"

                Dim oleDB_da As New OleDb.OleDbDataAdapter(str_oleDB, oleDB_con)
                oleDB_da.SelectCommand.CommandTimeout = 0
                Try
                    oleDB_con.Open()
                    oleDB_da.Fill(datatable_temporal)
                    oleDB_con.Close()
                Catch ex As Exception
                    oleDB_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If

                End Try

                oleDB_con.Dispose()
                str_oleDB = Nothing
                oleDB_da.Dispose()


            Case tipo_de_conexion.mySQL
                ' This query has no TABLE_SCHEMA filter, and on MySQL INFORMATION_SCHEMA.TABLES
                ' covers every database the login can see. The list can therefore include tables
                ' from databases other than the one named in the connection string.
                Dim mySQL_con As New MySql.Data.MySqlClient.MySqlConnection(strCadenaConexion)
                Dim str_mySQL As String = "SELECT ' No seleccionado' AS nombre UNION SELECT CAST(table_name as char) AS nombre FROM INFORMATION_SCHEMA.TABLES ORDER BY nombre"

                Dim mySQL_da As New MySql.Data.MySqlClient.MySqlDataAdapter(str_mySQL, mySQL_con)
                mySQL_da.SelectCommand.CommandTimeout = 0
                Try
                    mySQL_con.Open()
                    mySQL_da.Fill(datatable_temporal)
                    mySQL_con.Close()
                Catch ex As Exception
                    mySQL_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If

                End Try

                mySQL_con.Dispose()
                str_mySQL = Nothing
                mySQL_da.Dispose()

            Case tipo_de_conexion.Odbc
                Dim Odbc_con As New System.Data.Odbc.OdbcConnection(strCadenaConexion)
                Dim str_Odbc As String = "SELECT ' No seleccionado' AS nombre UNION SELECT CAST(table_name as varchar(128)) AS nombre FROM INFORMATION_SCHEMA.TABLES ORDER BY nombre"

                Dim OdbcDa As New Odbc.OdbcDataAdapter(str_Odbc, Odbc_con)
                OdbcDa.SelectCommand.CommandTimeout = 0
                Try
                    Odbc_con.Open()
                    OdbcDa.Fill(datatable_temporal)
                    Odbc_con.Close()
                Catch ex As Exception
                    Odbc_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                Odbc_con.Dispose()
                OdbcDa.Dispose()


            ' No query runs. The empty table still comes back, with numero_de_renglones at 0 and
            ' this message.
            Case Else
                strError = "Este tipo de conexión no está confugrado"
        End Select
        ' The placeholder row is counted: a database with three tables gives 4, and a failed query
        ' gives 0.
        intNumeroRenglones = datatable_temporal.Rows.Count
        datatable_resultado = datatable_temporal
        ' Disposing a DataTable does not clear its rows or columns, so the caller still receives
        ' the filled table after this line.
        datatable_temporal.Dispose()
        GC.Collect()
        Return datatable_resultado
    End Function

    Public Sub ejecuta_transaccion_id(ByVal consultas_sql As ArrayList)

        strError = ""
        intNumeroRenglones = -1

        Select Case intTipoDeConexion

            Case tipo_de_conexion.SQL_Server
                Dim sqlCon As New SqlClient.SqlConnection(strCadenaConexion)
                Dim sqlCom As New SqlClient.SqlCommand("", sqlCon)
                Dim sqlTra As SqlClient.SqlTransaction = Nothing
                ' Open and BeginTransaction sit outside the Try. A connection that cannot open
                ' therefore reaches the caller as an exception, not as text in mensaje_de_error;
                ' only failures of the statements themselves are caught and rolled back.
                sqlCon.Open()
                sqlTra = sqlCon.BeginTransaction()
                sqlCom.Transaction = sqlTra
                Try
                    For i As Integer = 0 To consultas_sql.Count - 1
                        ' Empty items are skipped. Each item is turned into text with ToString, so
                        ' a Nothing item throws inside the Try, which rolls back everything run so
                        ' far.
                        If Not String.IsNullOrEmpty(consultas_sql(i).ToString) Then
                            sqlCom.CommandText = consultas_sql(i).ToString
                            sqlCom.ExecuteNonQuery()
                        End If

                    Next
                    ' Commit runs only after the last item, so either all items take effect or,
                    ' through the Catch, none do.
                    sqlTra.Commit()
                    sqlCon.Close()

                Catch ex As Exception
                    sqlTra.Rollback()
                    sqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try
                'Libermaos los recursos
                sqlCon.Dispose()
                sqlCom.Dispose()
                sqlTra.Dispose()
                GC.Collect()

            Case tipo_de_conexion.oleDB
                Dim oleDBCon As New System.Data.OleDb.OleDbConnection(strCadenaConexion)
                Dim oleDBcom As New System.Data.OleDb.OleDbCommand("", oleDBCon)
                Dim oleDBtra As System.Data.OleDb.OleDbTransaction = Nothing
                ' This local hides the field within the branch. It starts at 0, so an "@ID" in an
                ' item that comes before any identity read is replaced by "0".
                Dim _id As Integer = 0
                oleDBCon.Open()
                oleDBtra = oleDBCon.BeginTransaction()
                oleDBcom.Transaction = oleDBtra
                Try
                    For i As Integer = 0 To consultas_sql.Count - 1
                        If Not String.IsNullOrEmpty(consultas_sql(i).ToString) Then
                            oleDBcom.CommandText = consultas_sql(i).ToString
                            ' The test is a case-sensitive substring search. "select @@identity"
                            ' in lower case is not recognised and runs through ExecuteNonQuery
                            ' like any other item.
                            If consultas_sql(i).ToString.LastIndexOf("SELECT @@IDENTITY") > -1 Then
                                ' CInt throws on a NULL (DBNull) result, which rolls back the
                                ' batch. Otherwise the value is kept for later replacements and,
                                ' as text, in the id property. Example: a scalar of 57 turns
                                ' "INSERT INTO detalle VALUES (@ID, 3)" into "INSERT INTO detalle
                                ' VALUES (57, 3)".
                                _id = CInt(oleDBcom.ExecuteScalar())
                                Me._id = _id.ToString
                            Else
                                ' Every occurrence of "@ID" in the item's text is replaced,
                                ' wherever it stands, and this replaced text is what runs.
                                oleDBcom.CommandText = consultas_sql(i).ToString.Replace("@ID", _id.ToString)
                                oleDBcom.ExecuteNonQuery()
                            End If

                        End If

                    Next
                    oleDBtra.Commit()
                    oleDBCon.Close()

                Catch ex As Exception
                    oleDBtra.Rollback()
                    oleDBCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                oleDBCon.Dispose()
                oleDBcom.Dispose()
                oleDBtra.Dispose()
                GC.Collect()

            Case tipo_de_conexion.mySQL
                Dim mysqlCon As New MySql.Data.MySqlClient.MySqlConnection(strCadenaConexion)
                Dim mysqlCom As New MySql.Data.MySqlClient.MySqlCommand("", mysqlCon)
                Dim mysqlTra As MySql.Data.MySqlClient.MySqlTransaction = Nothing
                ' Same as the OLE DB branch: SELECT @@IDENTITY is read as a scalar (MariaDB
                ' answers it for the last AUTO_INCREMENT on this connection) and replaces "@ID".
                Dim _id As Integer = 0
                mysqlCon.Open()
                mysqlTra = mysqlCon.BeginTransaction()
                mysqlCom.Transaction = mysqlTra
                Try
                    For i As Integer = 0 To consultas_sql.Count - 1
                        If Not String.IsNullOrEmpty(consultas_sql(i).ToString) Then
                            ' For items that are not identity reads, this text is set again below
                            ' after "@ID" has been filled in. The identity check and the
                            ' replacement both work on the raw item, and sql_mySQL rewrites the
                            ' result. A plain SELECT @@IDENTITY passes through sql_mySQL
                            ' unchanged.
                            mysqlCom.CommandText = sql_mySQL(consultas_sql(i).ToString)
                            If consultas_sql(i).ToString.LastIndexOf("SELECT @@IDENTITY") > -1 Then
                                _id = CInt(mysqlCom.ExecuteScalar())
                                Me._id = _id.ToString
                            Else
                                mysqlCom.CommandText = sql_mySQL(consultas_sql(i).ToString.Replace("@ID", _id.ToString))
                                mysqlCom.ExecuteNonQuery()
                            End If

                        End If

                    Next
                    mysqlTra.Commit()
                    mysqlCon.Close()

                Catch ex As Exception
                    mysqlTra.Rollback()
                    mysqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                mysqlCon.Dispose()
                mysqlCom.Dispose()
                mysqlTra.Dispose()
                GC.Collect()
            Case Else
                ' ODBC lands here too, so no statement runs and only the message is set.
                strError = "El tipo de conexión a la base de datos no existe"

        End Select

    End Sub

    ''' <summary>
    ''' Same shape as obtener_tablas, but lists the columns of one table. The filter is on
    ''' TABLE_NAME only, so same-named tables in different schemas contribute their columns
    ''' together, and UNION removes repeated names. ODBC has no branch here and ends in Case Else.
    ''' </summary>
    Public Function obtener_campos(ByVal nombre_de_tabla As String) As DataTable
        Dim datatable_resultado As DataTable = Nothing
        Dim datatable_temporal As New DataTable("tabla_temporal")
        strError = ""
        Select Case intTipoDeConexion
            Case tipo_de_conexion.SQL_Server
                Dim sql_con As New SqlConnection(strCadenaConexion)
                ' Unlike obtener_tablas, COLUMN_NAME is not cast, so the nombre column takes
                ' whatever type the server gives it.
                Dim str_sql As String = "SELECT ' No seleccionado' AS nombre UNION SELECT COLUMN_NAME nombre FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = @tabla ORDER BY nombre"

                Dim sql_da As New SqlClient.SqlDataAdapter(str_sql, sql_con)
                ' The name travels as a parameter rather than being spliced into the text. Nothing
                ' is sent as "", which matches no table and leaves only the placeholder row, so
                ' numero_de_renglones is 1.
                sql_da.SelectCommand.Parameters.AddWithValue("@tabla", If(nombre_de_tabla, ""))
                sql_da.SelectCommand.CommandTimeout = 0
                Try
                    sql_con.Open()
                    sql_da.Fill(datatable_temporal)
                    sql_con.Close()
                Catch ex As Exception
                    sql_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                sql_con.Dispose()
                str_sql = Nothing
                sql_da.Dispose()

            Case tipo_de_conexion.mySQL

                Dim mysql_con As New MySql.Data.MySqlClient.MySqlConnection(strCadenaConexion)
                ' On MySQL this lists columns from every visible database that has a table with
                ' this name, because only TABLE_NAME is filtered. existe_campo_oleDB narrows its
                ' MySQL query with DATABASE().
                Dim strMySQL As String = "SELECT ' No seleccionado' AS nombre UNION SELECT COLUMN_NAME nombre FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = @tabla ORDER BY nombre"

                Dim mysql_da As New MySql.Data.MySqlClient.MySqlDataAdapter(strMySQL, mysql_con)
                mysql_da.SelectCommand.Parameters.AddWithValue("@tabla", If(nombre_de_tabla, ""))
                mysql_da.SelectCommand.CommandTimeout = 0
                Try
                    mysql_con.Open()
                    mysql_da.Fill(datatable_temporal)
                    mysql_con.Close()

                Catch ex As Exception
                    mysql_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                mysql_con.Dispose()
                strMySQL = Nothing
                mysql_da.Dispose()

            Case tipo_de_conexion.oleDB
                Dim oleDB_con As New OleDb.OleDbConnection(strCadenaConexion)
                Dim str_oleDB As String = "SELECT ' No seleccionado' AS nombre UNION SELECT COLUMN_NAME nombre FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = ? ORDER BY nombre"

                Dim oleDB_da As New OleDb.OleDbDataAdapter(str_oleDB, oleDB_con)
                ' OLE DB binds parameters by position, so the query uses ? and the name given to
                ' AddWithValue plays no part in matching.
                oleDB_da.SelectCommand.Parameters.AddWithValue("?", If(nombre_de_tabla, ""))
                oleDB_da.SelectCommand.CommandTimeout = 0

                Try
                    oleDB_con.Open()
                    oleDB_da.Fill(datatable_temporal)
                    oleDB_con.Close()
                Catch ex As Exception
                    oleDB_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                oleDB_con.Dispose()
                str_oleDB = Nothing
                oleDB_da.Dispose()


            Case Else
                strError = "Este tipo de conexión no está confugrado"
        End Select
        ' As in obtener_tablas, the placeholder row is counted: a table with five columns gives 6.
        intNumeroRenglones = datatable_temporal.Rows.Count
        datatable_resultado = datatable_temporal
        datatable_temporal.Dispose()
        GC.Collect()

        Return datatable_resultado

    End Function


    ''' <summary>
    ''' Runs any SELECT text with the instance's provider and returns the rows in a table named
    ''' "tabla_temporal", with numero_de_renglones set to their count. A failed query returns an
    ''' empty table with a count of 0 and the reason in mensaje_de_error, so an empty result alone
    ''' does not tell a failure from a query with no rows.
    ''' </summary>
    Public Function consultar_tabla(ByVal consulta_SQL As String) As DataTable
        Dim datatable_resultado As DataTable = Nothing
        Dim datatable_temporal As New DataTable("tabla_temporal")
        strError = ""
        Select Case intTipoDeConexion

            Case tipo_de_conexion.SQL_Server

                Dim sql_con As New SqlClient.SqlConnection(strCadenaConexion)
                ' consulta_SQL goes to the server as given, so any values it uses must already be
                ' written into the text.
                Dim sql_da As New SqlDataAdapter(consulta_SQL, sql_con)
                sql_da.SelectCommand.CommandTimeout = 0
                Try
                    sql_con.Open()
                    sql_da.Fill(datatable_temporal)
                    sql_con.Close()
                Catch ex As Exception
                    sql_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                sql_con.Dispose()
                sql_da.Dispose()
                GC.Collect()

            Case tipo_de_conexion.mySQL

                Dim mysql_con As New MySql.Data.MySqlClient.MySqlConnection(strCadenaConexion)
                ' Only the MySQL branch rewrites the text through sql_mySQL; the other branches
                ' send it unchanged.
                Dim mysql_da As New MySql.Data.MySqlClient.MySqlDataAdapter(sql_mySQL(consulta_SQL), mysql_con)
                mysql_da.SelectCommand.CommandTimeout = 0
                Try
                    mysql_con.Open()
                    mysql_da.Fill(datatable_temporal)
                    mysql_con.Close()

                Catch ex As Exception
                    mysql_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If

                End Try
                mysql_da.Dispose()
                mysql_con.Dispose()
                GC.Collect()

            Case tipo_de_conexion.oleDB

                Dim oleDB_con As New OleDb.OleDbConnection(strCadenaConexion)
                Dim oleDB_da As New OleDb.OleDbDataAdapter(consulta_SQL, oleDB_con)
                oleDB_da.SelectCommand.CommandTimeout = 0
                Try
                    oleDB_con.Open()
                    oleDB_da.Fill(datatable_temporal)
                    oleDB_con.Close()
                Catch ex As Exception
                    oleDB_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try
                oleDB_da.Dispose()
                oleDB_con.Dispose()
                GC.Collect()


            Case tipo_de_conexion.Odbc

                Dim Odbc_con As New System.Data.Odbc.OdbcConnection(strCadenaConexion)
                Dim OdbcDa As New Odbc.OdbcDataAdapter(consulta_SQL, Odbc_con)
                OdbcDa.SelectCommand.CommandTimeout = 0
                Try
                    Odbc_con.Open()
                    OdbcDa.Fill(datatable_temporal)
                    Odbc_con.Close()

                Catch ex As Exception
                    Odbc_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                OdbcDa.Dispose()
                Odbc_con.Dispose()
                GC.Collect()

            Case Else
                strError = "Este tipo de conexión no está confugrado"
        End Select

        ' Counts the rows actually returned. Failures and unsupported types give 0, because the
        ' table is then empty.
        intNumeroRenglones = datatable_temporal.Rows.Count
        datatable_resultado = datatable_temporal
        datatable_temporal.Dispose()
        GC.Collect()

        Return datatable_resultado
    End Function

    ''' <summary>
    ''' Like consultar_tabla, but the type and connection string are given per call and the
    ''' instance's own settings are left untouched. The results still go into this instance's
    ''' mensaje_de_error and numero_de_renglones, and the returned table is named "TABLA".
    ''' </summary>
    Public Function consultar_tabla_remota(ByVal tipo_conexion As tipo_de_conexion, ByVal cadena_de_conexion As String, ByVal consulta_SQL As String) As DataTable
        Dim datatable_resultado As DataTable = Nothing
        Dim datatable_temporal As New DataTable("TABLA")
        strError = ""
        Select Case tipo_conexion

            Case tipo_de_conexion.SQL_Server

                Dim sql_con As New SqlClient.SqlConnection(cadena_de_conexion)
                Dim sql_da As New SqlDataAdapter(consulta_SQL, sql_con)
                sql_da.SelectCommand.CommandTimeout = 0
                Try
                    sql_con.Open()
                    sql_da.Fill(datatable_temporal)
                    sql_con.Close()
                Catch ex As Exception
                    sql_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                sql_con.Dispose()
                sql_da.Dispose()
                GC.Collect()

            Case tipo_de_conexion.oleDB

                Dim oleDB_con As New OleDb.OleDbConnection(cadena_de_conexion)
                Dim oleDB_da As New OleDb.OleDbDataAdapter(consulta_SQL, oleDB_con)
                oleDB_da.SelectCommand.CommandTimeout = 0
                Try
                    oleDB_con.Open()
                    oleDB_da.Fill(datatable_temporal)
                    oleDB_con.Close()
                Catch ex As Exception
                    oleDB_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try
                oleDB_con.Dispose()
                oleDB_da.Dispose()
                GC.Collect()

            Case tipo_de_conexion.mySQL

                Dim mysql_con As New MySql.Data.MySqlClient.MySqlConnection(cadena_de_conexion)
                Dim mysql_da As New MySql.Data.MySqlClient.MySqlDataAdapter(sql_mySQL(consulta_SQL), mysql_con)
                mysql_da.SelectCommand.CommandTimeout = 0
                Try
                    mysql_con.Open()
                    mysql_da.Fill(datatable_temporal)
                    mysql_con.Close()

                Catch ex As Exception
                    mysql_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If

                End Try
                mysql_con.Dispose()
                mysql_da.Dispose()
                GC.Collect()

            Case tipo_de_conexion.Odbc

                Dim Odbc_con As New System.Data.Odbc.OdbcConnection(cadena_de_conexion)
                Dim OdbcDa As New Odbc.OdbcDataAdapter(consulta_SQL, Odbc_con)
                OdbcDa.SelectCommand.CommandTimeout = 0
                Try
                    Odbc_con.Open()
                    OdbcDa.Fill(datatable_temporal)
                    Odbc_con.Close()

                Catch ex As Exception
                    Odbc_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                Odbc_con.Dispose()
                OdbcDa.Dispose()
                GC.Collect()

            Case Else
                strError = "Este tipo de conexión no está confugrado"
        End Select

        intNumeroRenglones = datatable_temporal.Rows.Count
        datatable_resultado = datatable_temporal
        datatable_temporal.Dispose()
        GC.Collect()

        Return datatable_resultado
    End Function

    ''' <summary>
    ''' Runs several statements packed into one string, separated by '|', in one transaction.
    ''' Example: "INSERT INTO a VALUES (1)|UPDATE b SET c = 2|" splits into three pieces; the empty
    ''' last piece is skipped, and the two statements commit or roll back together. A '|' inside a
    ''' statement, even inside a quoted literal, also splits it, so statements must not contain one.
    ''' </summary>
    Public Sub ejecuta_transaccion(ByVal consulta_SQL As String)

        strError = ""
        intNumeroRenglones = -1
        Select Case intTipoDeConexion

            Case tipo_de_conexion.SQL_Server

                Dim sqlCon As New SqlClient.SqlConnection(strCadenaConexion)
                Dim sqlCom As New SqlClient.SqlCommand("", sqlCon)
                Dim arrSql() As String = consulta_SQL.Split("|"c)
                Dim sqlTra As SqlClient.SqlTransaction = Nothing
                ' No CommandTimeout is set, so each statement gets the provider's default time
                ' limit. As in ejecuta_transaccion_id, a failed Open is thrown to the caller
                ' rather than caught.
                sqlCon.Open()
                sqlTra = sqlCon.BeginTransaction()
                sqlCom.Transaction = sqlTra
                Try
                    For i As Integer = 0 To arrSql.Length - 1
                        If Not String.IsNullOrEmpty(arrSql(i)) Then
                            sqlCom.CommandText = arrSql(i)
                            sqlCom.ExecuteNonQuery()
                        End If
                    Next
                    sqlTra.Commit()
                    sqlCon.Close()
                Catch ex As Exception
                    sqlTra.Rollback()
                    sqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If

                End Try

                sqlCon.Dispose()
                sqlCom.Dispose()
                sqlTra.Dispose()
                arrSql = Nothing
                GC.Collect()

            Case tipo_de_conexion.mySQL

                Dim mysqlCon As New MySql.Data.MySqlClient.MySqlConnection(strCadenaConexion)
                Dim mysqlCom As New MySql.Data.MySqlClient.MySqlCommand("", mysqlCon)
                Dim arrMySQL() As String = consulta_SQL.Split("|"c)
                Dim mysqlTra As MySql.Data.MySqlClient.MySqlTransaction = Nothing
                mysqlCon.Open()
                mysqlTra = mysqlCon.BeginTransaction()
                mysqlCom.Transaction = mysqlTra
                Try
                    For i As Integer = 0 To arrMySQL.Length - 1

                        If Not String.IsNullOrEmpty(arrMySQL(i)) Then
                            ' Each piece goes through sql_mySQL separately, so its start-anchored
                            ' rules (SELECT TOP, INSERT INTO ... SELECT) apply to every piece, not
                            ' just the first.
                            mysqlCom.CommandText = sql_mySQL(arrMySQL(i))
                            mysqlCom.ExecuteNonQuery()
                        End If

                    Next
                    mysqlTra.Commit()
                    mysqlCon.Close()
                Catch ex As Exception
                    mysqlTra.Rollback()
                    mysqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If

                End Try

                mysqlCon.Dispose()
                mysqlCom.Dispose()
                mysqlTra.Dispose()
                GC.Collect()

            Case tipo_de_conexion.oleDB

                Dim oleDBCon As New System.Data.OleDb.OleDbConnection(strCadenaConexion)
                Dim oleDBcom As New System.Data.OleDb.OleDbCommand("", oleDBCon)
                Dim arrOLEDB() As String = consulta_SQL.Split("|"c)
                Dim oleDBtra As System.Data.OleDb.OleDbTransaction = Nothing

                oleDBCon.Open()
                oleDBtra = oleDBCon.BeginTransaction()
                oleDBcom.Transaction = oleDBtra
                Try
                    For i As Integer = 0 To arrOLEDB.Length - 1
                        If Not String.IsNullOrEmpty(arrOLEDB(i)) Then
                            oleDBcom.CommandText = arrOLEDB(i)
                            oleDBcom.ExecuteNonQuery()
                        End If

                    Next
                    oleDBtra.Commit()
                    oleDBCon.Close()

                Catch ex As Exception
                    oleDBtra.Rollback()
                    oleDBCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If

                End Try

                oleDBCon.Dispose()
                oleDBcom.Dispose()
                oleDBtra.Dispose()
                GC.Collect()

            ' ODBC has a branch here, unlike the ArrayList overloads.
            Case tipo_de_conexion.Odbc

                Dim OdbcCon As New System.Data.Odbc.OdbcConnection(strCadenaConexion)
                Dim OdbcCom As New System.Data.Odbc.OdbcCommand("", OdbcCon)
                Dim arrODBC() As String = consulta_SQL.Split("|"c)
                Dim OdbcTra As System.Data.Odbc.OdbcTransaction = Nothing

                OdbcCon.Open()
                OdbcTra = OdbcCon.BeginTransaction()
                OdbcCom.Transaction = OdbcTra
                Try
                    For i As Integer = 0 To arrODBC.Length - 1
                        If Not String.IsNullOrEmpty(arrODBC(i)) Then
                            OdbcCom.CommandText = arrODBC(i)
                            OdbcCom.ExecuteNonQuery()
                        End If

                    Next
                    OdbcTra.Commit()
                    OdbcCon.Close()

                Catch ex As Exception
                    OdbcTra.Rollback()
                    OdbcCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If

                End Try

                OdbcCon.Dispose()
                OdbcCom.Dispose()
                OdbcTra.Dispose()
                arrODBC = Nothing
                GC.Collect()

            Case Else
                strError = "El tipo de conexión a la base de datos no existe"

        End Select

    End Sub

    ''' <summary>
    ''' Same all-or-none run for a list with one statement per item, each turned into text with
    ''' ToString. SQL Server, MySQL and OLE DB.
    ''' </summary>
    Public Sub ejecuta_transaccion(ByVal consultas_sql As ArrayList)

        strError = ""
        intNumeroRenglones = -1

        Select Case intTipoDeConexion

            Case tipo_de_conexion.SQL_Server
                Dim sqlCon As New SqlClient.SqlConnection(strCadenaConexion)
                Dim sqlCom As New SqlClient.SqlCommand("", sqlCon)
                Dim sqlTra As SqlClient.SqlTransaction = Nothing
                sqlCon.Open()
                sqlTra = sqlCon.BeginTransaction()
                sqlCom.Transaction = sqlTra
                Try
                    For i As Integer = 0 To consultas_sql.Count - 1
                        ' Nothing is done with identities here: "@ID" and "SELECT @@IDENTITY" are
                        ' sent as ordinary text. ejecuta_transaccion_id is the method that handles
                        ' them.
                        If Not String.IsNullOrEmpty(consultas_sql(i).ToString) Then
                            sqlCom.CommandText = consultas_sql(i).ToString
                            sqlCom.ExecuteNonQuery()
                        End If

                    Next
                    sqlTra.Commit()
                    sqlCon.Close()

                Catch ex As Exception
                    sqlTra.Rollback()
                    sqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try
                'Libermaos los recursos
                sqlCon.Dispose()
                sqlCom.Dispose()
                sqlTra.Dispose()
                GC.Collect()

            Case tipo_de_conexion.oleDB
                Dim oleDBCon As New System.Data.OleDb.OleDbConnection(strCadenaConexion)
                Dim oleDBcom As New System.Data.OleDb.OleDbCommand("", oleDBCon)
                Dim oleDBtra As System.Data.OleDb.OleDbTransaction = Nothing

                oleDBCon.Open()
                oleDBtra = oleDBCon.BeginTransaction()
                oleDBcom.Transaction = oleDBtra
                Try
                    For i As Integer = 0 To consultas_sql.Count - 1
                        If Not String.IsNullOrEmpty(consultas_sql(i).ToString) Then
                            oleDBcom.CommandText = consultas_sql(i).ToString
                            oleDBcom.ExecuteNonQuery()
                        End If

                    Next
                    oleDBtra.Commit()
                    oleDBCon.Close()

                Catch ex As Exception
                    oleDBtra.Rollback()
                    oleDBCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                oleDBCon.Dispose()
                oleDBcom.Dispose()
                oleDBtra.Dispose()
                GC.Collect()

            Case tipo_de_conexion.mySQL
                Dim mysqlCon As New MySql.Data.MySqlClient.MySqlConnection(strCadenaConexion)
                Dim mysqlCom As New MySql.Data.MySqlClient.MySqlCommand("", mysqlCon)
                Dim mysqlTra As MySql.Data.MySqlClient.MySqlTransaction = Nothing

                mysqlCon.Open()
                mysqlTra = mysqlCon.BeginTransaction()
                mysqlCom.Transaction = mysqlTra
                Try
                    For i As Integer = 0 To consultas_sql.Count - 1
                        If Not String.IsNullOrEmpty(consultas_sql(i).ToString) Then
                            mysqlCom.CommandText = sql_mySQL(consultas_sql(i).ToString)
                            mysqlCom.ExecuteNonQuery()
                        End If

                    Next
                    mysqlTra.Commit()
                    mysqlCon.Close()

                Catch ex As Exception
                    mysqlTra.Rollback()
                    mysqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                mysqlCon.Dispose()
                mysqlCom.Dispose()
                mysqlTra.Dispose()
                GC.Collect()
            ' ODBC reaches this Case Else, so a list cannot run over ODBC, while the string
            ' overload can.
            Case Else
                strError = "El tipo de conexión a la base de datos no existe"

        End Select

    End Sub

    ''' <summary>
    ''' Runs one statement and stores the rows affected in numero_de_renglones. SQL Server, MySQL and
    ''' OLE DB; other types run nothing, leave mensaje_de_error empty and show only -1.
    ''' </summary>
    Public Sub ejecuta_sentencia(ByVal consulta_SQL As String)
        strError = ""
        intNumeroRenglones = -1

        Select Case intTipoDeConexion
            Case tipo_de_conexion.SQL_Server
                Dim sqlCon As New SqlClient.SqlConnection(strCadenaConexion)
                ' Open is inside the Try in this method. A connection failure is therefore
                ' reported in mensaje_de_error with numero_de_renglones at -1, instead of being
                ' thrown as in the transaction methods.
                Dim sqlCom As New SqlClient.SqlCommand(consulta_SQL, sqlCon)
                sqlCom.CommandTimeout = 0
                Try
                    sqlCon.Open()
                    ' ExecuteNonQuery returns the rows affected for INSERT, UPDATE and DELETE and
                    ' -1 for other statements. A -1 together with an empty mensaje_de_error can
                    ' therefore also mean success.
                    intNumeroRenglones = sqlCom.ExecuteNonQuery()
                    sqlCon.Close()
                Catch ex As Exception
                    sqlCon.Close()
                    intNumeroRenglones = -1
                    strError = ex.Message

                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If

                End Try
                sqlCon.Dispose()
                sqlCom.Dispose()
                GC.Collect()

            Case tipo_de_conexion.oleDB
                Dim oleDBCon As New System.Data.OleDb.OleDbConnection(strCadenaConexion)
                Dim oleDBcom As New System.Data.OleDb.OleDbCommand(consulta_SQL, oleDBCon)
                oleDBcom.CommandTimeout = 0

                Try
                    oleDBCon.Open()
                    intNumeroRenglones = oleDBcom.ExecuteNonQuery()
                    oleDBCon.Close()
                Catch ex As Exception
                    oleDBCon.Close()
                    intNumeroRenglones = -1
                    strError = ex.Message

                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try
                oleDBCon.Dispose()
                oleDBcom.Dispose()
                GC.Collect()

            Case tipo_de_conexion.mySQL
                Dim mysqlCon As New MySql.Data.MySqlClient.MySqlConnection(strCadenaConexion)
                Dim mysqlCom As New MySql.Data.MySqlClient.MySqlCommand(sql_mySQL(consulta_SQL), mysqlCon)
                mysqlCom.CommandTimeout = 0

                Try
                    mysqlCon.Open()
                    intNumeroRenglones = mysqlCom.ExecuteNonQuery()
                    mysqlCon.Close()
                Catch ex As Exception
                    mysqlCon.Close()
                    intNumeroRenglones = -1
                    strError = ex.Message

                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try
                mysqlCon.Dispose()
                mysqlCom.Dispose()
                GC.Collect()

            Case Else
                intNumeroRenglones = -1
        End Select
    End Sub

    ''' <summary>
    ''' Runs one statement on a connection given per call and puts the rows affected in
    ''' numero_de_renglones. Only SQL Server and OLE DB have branches; MySQL and ODBC get the
    ''' message below. The text is sent unchanged, without sql_mySQL.
    ''' </summary>
    Public Sub ejecuta_sentencia_remota(ByVal tipo_de_conexion As tipo_de_conexion, ByVal cadena_de_conexion As String, ByVal consulta_SQL As String)
        strError = ""
        intNumeroRenglones = -1

        ' The parameter has the same name as the enum. The Case lines compare it against the
        ' enum's constants either way.
        Select Case tipo_de_conexion
            Case tipo_de_conexion.SQL_Server
                Dim sqlCon As New SqlClient.SqlConnection(cadena_de_conexion)
                Dim sqlCom As New SqlClient.SqlCommand(consulta_SQL, sqlCon)
                sqlCom.CommandTimeout = 0
                Try
                    sqlCon.Open()
                    intNumeroRenglones = sqlCom.ExecuteNonQuery()
                    sqlCon.Close()
                Catch ex As Exception
                    sqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                    intNumeroRenglones = -1
                End Try

                sqlCon.Dispose()
                sqlCom.Dispose()
                GC.Collect()

            Case tipo_de_conexion.oleDB
                Dim oleDBCon As New System.Data.OleDb.OleDbConnection(cadena_de_conexion)
                Dim oleDBcom As New System.Data.OleDb.OleDbCommand(consulta_SQL, oleDBCon)
                oleDBcom.CommandTimeout = 0

                Try
                    oleDBCon.Open()
                    intNumeroRenglones = oleDBcom.ExecuteNonQuery()
                    oleDBCon.Close()
                Catch ex As Exception
                    oleDBCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                    intNumeroRenglones = -1
                End Try
                oleDBCon.Dispose()
                oleDBcom.Dispose()
                GC.Collect()

            Case Else
                strError = "El tipo de conexión no existe"
                intNumeroRenglones = -1
        End Select
    End Sub

    ''' <summary>
    ''' Returns the first column of the first row as text. "" comes back for no row, NULL, failure
    ''' and unsupported types alike; only mensaje_de_error and numero_de_renglones (1 only on
    ''' success) tell them apart.
    ''' </summary>
    Public Function ejecutar_escalar(ByVal strSql As String) As String
        Dim str_result As String = Nothing
        strError = ""
        intNumeroRenglones = -1
        Select Case intTipoDeConexion
            Case tipo_de_conexion.SQL_Server
                Dim sqlCon As New SqlClient.SqlConnection(strCadenaConexion)
                Dim sqlCom As New SqlClient.SqlCommand(strSql, sqlCon)
                sqlCom.CommandTimeout = 0
                Try
                    sqlCon.Open()
                    ' Convert.ToString returns "" for both Nothing and DBNull, so the Is Nothing
                    ' test below is a second guard. Numbers come back in the current culture's
                    ' format: 3.5 becomes "3,5" under a culture that uses a decimal comma.
                    str_result = Convert.ToString(sqlCom.ExecuteScalar)
                    sqlCon.Close()
                    If str_result Is Nothing Then str_result = ""
                    intNumeroRenglones = 1
                Catch ex As Exception
                    sqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                    str_result = ""
                End Try
                sqlCon.Dispose()
                sqlCom.Dispose()
                GC.Collect()

            Case tipo_de_conexion.oleDB

                Dim oleDBCon As New System.Data.OleDb.OleDbConnection(strCadenaConexion)
                Dim oleDBCom As New System.Data.OleDb.OleDbCommand(strSql, oleDBCon)
                oleDBCom.CommandTimeout = 0

                Try
                    oleDBCon.Open()
                    str_result = Convert.ToString(oleDBCom.ExecuteScalar())
                    oleDBCon.Close()
                    If str_result Is Nothing Then str_result = ""
                    intNumeroRenglones = 1
                Catch ex As Exception
                    oleDBCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                    str_result = ""
                End Try

                oleDBCon.Dispose()
                oleDBCom.Dispose()
                GC.Collect()

            Case tipo_de_conexion.Odbc

                Dim OdbcCon As New System.Data.Odbc.OdbcConnection(strCadenaConexion)
                Dim OdbcCom As New System.Data.Odbc.OdbcCommand(strSql, OdbcCon)
                OdbcCom.CommandTimeout = 0

                Try
                    OdbcCon.Open()
                    str_result = Convert.ToString(OdbcCom.ExecuteScalar())
                    OdbcCon.Close()
                    If str_result Is Nothing Then str_result = ""
                    intNumeroRenglones = 1
                Catch ex As Exception
                    OdbcCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                    str_result = ""
                End Try

                OdbcCon.Dispose()
                OdbcCom.Dispose()
                GC.Collect()

            Case tipo_de_conexion.mySQL

                Dim mysqlCon As New MySql.Data.MySqlClient.MySqlConnection(strCadenaConexion)
                ' The text is rewritten first, so "SELECT TOP 1 x FROM t" reaches the server as
                ' "SELECT x FROM t LIMIT 1".
                Dim mysqlCom As New MySql.Data.MySqlClient.MySqlCommand(sql_mySQL(strSql), mysqlCon)
                mysqlCom.CommandTimeout = 0

                Try
                    mysqlCon.Open()
                    str_result = Convert.ToString(mysqlCom.ExecuteScalar())
                    mysqlCon.Close()
                    If str_result Is Nothing Then str_result = ""
                    intNumeroRenglones = 1
                Catch ex As Exception
                    mysqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                    str_result = ""
                End Try

                mysqlCon.Dispose()
                mysqlCom.Dispose()
                GC.Collect()
            Case Else
                str_result = ""
        End Select
        Return str_result
    End Function

    ''' <summary>
    ''' Checks only that a connection opens with the given type and string; no SQL runs. An empty
    ''' mensaje_de_error afterwards means it opened. The instance's own type and string are neither
    ''' used nor changed, and numero_de_renglones keeps its previous value.
    ''' </summary>
    Public Sub probar_conexion(ByVal tipo_conexion As tipo_de_conexion, ByVal cadenaConexion As String)
        strError = ""
        Select Case tipo_conexion
            Case tipo_de_conexion.SQL_Server
                Dim sqlCon As New SqlClient.SqlConnection(cadenaConexion)
                Try
                    sqlCon.Open()
                    sqlCon.Close()
                Catch ex As Exception
                    sqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try
                sqlCon.Dispose()
                GC.Collect()

            Case tipo_de_conexion.oleDB

                Dim oleDBCon As New OleDb.OleDbConnection(cadenaConexion)
                Try
                    oleDBCon.Open()
                    oleDBCon.Close()
                Catch ex As Exception
                    oleDBCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                oleDBCon.Dispose()
                GC.Collect()


            Case tipo_de_conexion.mySQL

                Dim mysqlCon As New MySql.Data.MySqlClient.MySqlConnection(cadenaConexion)
                Try
                    mysqlCon.Open()
                    mysqlCon.Close()
                Catch ex As Exception
                    mysqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try
                mysqlCon.Dispose()
                GC.Collect()

            Case tipo_de_conexion.Odbc

                Dim odbcCon As New Odbc.OdbcConnection(cadenaConexion)
                Try
                    odbcCon.Open()
                    odbcCon.Close()
                Catch ex As Exception
                    odbcCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                odbcCon.Dispose()
                GC.Collect()

            Case Else
                strError = "Este tipo de conexión no está configurada"
        End Select
    End Sub

    ''' <summary>
    ''' Fills a table the caller already owns, such as one in a typed DataSet, instead of returning
    ''' a new one. Clear removes only the rows, so the existing columns stay and result columns with
    ''' matching names fill them; Fill adds any column the table lacks. numero_de_renglones stays -1
    ''' even on success, so callers read the table's Rows.Count instead. ODBC and unknown types
    ''' leave the table cleared with no message.
    ''' </summary>
    Public Sub llenar_tabla_dataset(ByVal consulta_SQL As String, ByRef tabla_del_dataset As DataTable)
        strError = ""
        intNumeroRenglones = -1
        ' This runs outside any Try, so a Nothing table throws NullReferenceException to the
        ' caller. The table is also cleared when the query then fails, leaving it empty.
        tabla_del_dataset.Clear()
        Select Case intTipoDeConexion

            Case tipo_de_conexion.SQL_Server
                Dim sqlCon As New SqlClient.SqlConnection(strCadenaConexion)
                Dim sqlDa As New SqlClient.SqlDataAdapter(consulta_SQL, sqlCon)
                sqlDa.SelectCommand.CommandTimeout = 0
                Try

                    sqlCon.Open()
                    sqlDa.Fill(tabla_del_dataset)
                    sqlCon.Close()

                Catch ex As Exception
                    sqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                sqlDa.Dispose()
                sqlCon.Dispose()
                GC.Collect()

            Case tipo_de_conexion.mySQL
                Dim sqlCon As New MySql.Data.MySqlClient.MySqlConnection(strCadenaConexion)
                Dim sqlDa As New MySql.Data.MySqlClient.MySqlDataAdapter(sql_mySQL(consulta_SQL), sqlCon)
                sqlDa.SelectCommand.CommandTimeout = 0
                Try

                    sqlCon.Open()
                    sqlDa.Fill(tabla_del_dataset)
                    sqlCon.Close()

                Catch ex As Exception
                    sqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                sqlCon.Dispose()
                sqlDa.Dispose()
                GC.Collect()

            Case tipo_de_conexion.oleDB

                Dim oleDBCon As New System.Data.OleDb.OleDbConnection(strCadenaConexion)
                Dim oleDBDa As New System.Data.OleDb.OleDbDataAdapter(consulta_SQL, oleDBCon)
                oleDBDa.SelectCommand.CommandTimeout = 0
                Try

                    oleDBCon.Open()
                    oleDBDa.Fill(tabla_del_dataset)
                    oleDBCon.Close()

                Catch ex As Exception
                    oleDBCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try

                oleDBCon.Dispose()
                oleDBDa.Dispose()
                GC.Collect()

        End Select
    End Sub

    ''' <summary>
    ''' Same as llenar_tabla_dataset, with the type and connection string given per call. Cases
    ''' exist for the SQL Server, mySQL and OLE DB values; any other value leaves the table cleared
    ''' with no message.
    ''' </summary>
    Public Sub llenar_tabla_dataset_remoto(ByVal consulta_SQL As String, ByRef tabla_del_dataset As DataTable, ByVal tipo_conexion As tipo_de_conexion, ByVal cadena_conexion As String)
        strError = ""
        intNumeroRenglones = -1
        tabla_del_dataset.Clear()
        Select Case tipo_conexion

            Case tipo_de_conexion.SQL_Server
                Dim sqlCon As New SqlClient.SqlConnection(cadena_conexion)
                Dim sqlDa As New SqlClient.SqlDataAdapter(consulta_SQL, sqlCon)
                sqlDa.SelectCommand.CommandTimeout = 0
                Try

                    sqlCon.Open()
                    sqlDa.Fill(tabla_del_dataset)
                    sqlCon.Close()

                Catch ex As Exception
                    sqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try
                sqlDa.Dispose()
                sqlCon.Dispose()
                GC.Collect()

            Case tipo_de_conexion.mySQL
                Dim sqlCon As New SqlClient.SqlConnection(cadena_conexion)
                Dim sqlDa As New SqlClient.SqlDataAdapter(consulta_SQL, sqlCon)
                sqlDa.SelectCommand.CommandTimeout = 0
                Try

                    sqlCon.Open()
                    sqlDa.Fill(tabla_del_dataset)
                    sqlCon.Close()

                Catch ex As Exception
                    sqlCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try
                sqlCon.Dispose()
                sqlDa.Dispose()
                GC.Collect()

            Case tipo_de_conexion.oleDB
                Dim oleDBCon As New System.Data.OleDb.OleDbConnection(cadena_conexion)
                Dim oleDBDa As New System.Data.OleDb.OleDbDataAdapter(consulta_SQL, oleDBCon)
                oleDBDa.SelectCommand.CommandTimeout = 0
                Try

                    oleDBCon.Open()
                    oleDBDa.Fill(tabla_del_dataset)
                    oleDBCon.Close()

                Catch ex As Exception
                    oleDBCon.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                End Try
                oleDBCon.Dispose()
                oleDBDa.Dispose()
                GC.Collect()

        End Select
    End Sub

    ''' <summary>
    ''' Loads every SELECT queued by agregar_sentencia into a new DataSet, one DataTable per queued
    ''' name, over a single open connection. Example: after agregar_sentencia("SELECT * FROM
    ''' ventas", "ventas") and agregar_sentencia("SELECT * FROM clientes", "clientes"), the DataSet
    ''' holds "clientes" and then "ventas", in key order. Only SQL Server and OLE DB have branches.
    ''' </summary>
    Public Sub llenar_tabla_dataset(ByRef conjunto_de_datos As DataSet)
        strError = ""
        intNumeroRenglones = -1
        ' The caller's reference is replaced, not refilled. Tables, relations and constraints the
        ' old DataSet had are not carried over, and other references to the old object still see
        ' the old one.
        conjunto_de_datos = New DataSet()
        Select Case intTipoDeConexion

            Case tipo_de_conexion.SQL_Server
                Dim sqlCon As New SqlClient.SqlConnection(strCadenaConexion)
                Dim sqlDa As SqlClient.SqlDataAdapter
                Try
                    sqlCon.Open()
                    ' One connection stays open across all queued SELECTs, and each adapter is
                    ' disposed as soon as its table is filled.
                    For Each registro As KeyValuePair(Of String, String) In colSentencias
                        sqlDa = New SqlClient.SqlDataAdapter(registro.Value, sqlCon)
                        sqlDa.SelectCommand.CommandTimeout = 0
                        ' The table is added under the queued name before Fill, so Fill(dataset,
                        ' name) puts the rows into it. If Fill then fails, that table stays in the
                        ' DataSet empty, earlier tables keep their rows, and later queued names
                        ' are never added.
                        conjunto_de_datos.Tables.Add(registro.Key)
                        sqlDa.Fill(conjunto_de_datos, registro.Key)
                        sqlDa.Dispose()
                    Next
                    sqlCon.Close()

                Catch ex As Exception
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                    sqlCon.Close()
                End Try

                sqlCon.Dispose()
                sqlCon.Dispose()
                GC.Collect()

            Case tipo_de_conexion.oleDB

                Dim oleDBCon As New System.Data.OleDb.OleDbConnection(strCadenaConexion)
                Dim oleDBDa As System.Data.OleDb.OleDbDataAdapter
                Try
                    oleDBCon.Open()
                    For Each registro As KeyValuePair(Of String, String) In colSentencias
                        oleDBDa = New System.Data.OleDb.OleDbDataAdapter(registro.Value, oleDBCon)
                        oleDBDa.SelectCommand.CommandTimeout = 0
                        conjunto_de_datos.Tables.Add(registro.Key)
                        oleDBDa.Fill(conjunto_de_datos, registro.Key)
                        oleDBDa.Dispose()
                    Next
                    oleDBCon.Close()
                Catch ex As Exception
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                    oleDBCon.Close()
                End Try

                oleDBCon.Dispose()
                oleDBCon.Dispose()
                GC.Collect()

            Case Else
                strError = "Esta versión no es compatible"
        End Select
    End Sub

    ''' <summary>
    ''' Returns the first row of the query, or a new detached row when there is none. The detached
    ''' row belongs to no table's Rows, and changing it writes nothing. ODBC runs nothing
    ''' and returns a row with no columns.
    ''' </summary>
    Public Function obtener_renglon(ByVal consulta_SQL As String) As DataRow
        Dim datatable_temporal As New DataTable("TABLA")
        strError = ""

        ' Set to 1 before the query and lowered to 0 only in the Catch blocks. It therefore tells
        ' whether the query ran, not how many rows it returned: a query with no rows still leaves
        ' 1.
        intNumeroRenglones = 1
        Select Case intTipoDeConexion

            Case tipo_de_conexion.SQL_Server

                Dim sql_con As New SqlClient.SqlConnection(strCadenaConexion)
                Dim sql_da As New SqlClient.SqlDataAdapter(consulta_SQL, sql_con)
                sql_da.SelectCommand.CommandTimeout = 0
                Try
                    sql_con.Open()
                    sql_da.Fill(datatable_temporal)
                    sql_con.Close()
                Catch ex As Exception
                    sql_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                    intNumeroRenglones = 0
                End Try
                sql_con.Dispose()
                sql_da.Dispose()
                GC.Collect()
            Case tipo_de_conexion.oleDB

                Dim oleDB_con As New OleDb.OleDbConnection(strCadenaConexion)
                Dim oleDB_da As New OleDb.OleDbDataAdapter(consulta_SQL, oleDB_con)
                oleDB_da.SelectCommand.CommandTimeout = 0
                Try
                    oleDB_con.Open()
                    oleDB_da.Fill(datatable_temporal)
                    oleDB_con.Close()
                Catch ex As Exception
                    oleDB_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                    intNumeroRenglones = 0
                End Try

            Case tipo_de_conexion.mySQL

                Dim mysql_con As New MySql.Data.MySqlClient.MySqlConnection(strCadenaConexion)
                Dim mysql_da As New MySql.Data.MySqlClient.MySqlDataAdapter(sql_mySQL(consulta_SQL), mysql_con)
                mysql_da.SelectCommand.CommandTimeout = 0
                Try
                    mysql_con.Open()
                    mysql_da.Fill(datatable_temporal)
                    mysql_con.Close()
                Catch ex As Exception
                    mysql_con.Close()
                    strError = ex.Message
                    If ex.InnerException IsNot Nothing Then
                        strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                    End If
                    intNumeroRenglones = 0
                End Try
                mysql_con.Dispose()
                mysql_da.Dispose()

        End Select

        If datatable_temporal.Rows.Count > 0 Then
            ' Only the first row is returned. The table and any further rows stay reachable
            ' through the row's Table property.
            Return datatable_temporal.Rows(0)
        End If
        ' NewRow gives a row shaped like the result's columns, with each field set to DBNull or
        ' the column default, so callers can read fields by name. After a failure the table has no
        ' columns, and reading a field by name throws.
        Return datatable_temporal.NewRow

    End Function

    ''' <summary>
    ''' Writes the inserts, updates and deletes pending in tabla back to nombre_de_tabla in one
    ''' transaction, with commands generated from "SELECT * FROM " plus the name. The table needs a
    ''' primary key for the update and delete commands; without one GetUpdateCommand throws. That
    ''' error, like a server that cannot be reached, is left in mensaje_de_error. The rows are accepted
    ''' only once the transaction commits, so after a failure they all keep their pending changes.
    ''' SQL Server, MySQL and OLE DB.
    ''' </summary>
    Public Sub acutalizar_tabla(ByVal tabla As DataTable, ByVal nombre_de_tabla As String)
        strError = ""
        intNumeroRenglones = -1

        Select Case intTipoDeConexion

            Case tipo_de_conexion.SQL_Server

                Using sql_con As New SqlClient.SqlConnection(strCadenaConexion)
                    ' The SELECT gives the command builder the table and its key. The name is
                    ' inserted exactly as written, so a name that needs brackets or backquotes
                    ' must arrive with them.
                    Dim sql_da As New SqlClient.SqlDataAdapter("SELECT * FROM " & nombre_de_tabla, sql_con)
                    sql_da.MissingSchemaAction = MissingSchemaAction.AddWithKey
                    ' Without this, Update would mark each row as unchanged as soon as its command
                    ' ran. A later rollback would then leave rows marked as saved that the
                    ' database never kept.
                    sql_da.AcceptChangesDuringUpdate = False
                    Dim sql_cmb As New SqlClient.SqlCommandBuilder(sql_da)
                    Dim sql_tra As SqlClient.SqlTransaction = Nothing
                    Try
                        ' The commands are generated before Open and BeginTransaction because the
                        ' builder reads the schema through the SELECT, which carries no
                        ' transaction. On SqlClient, a command run on a connection that has an
                        ' open local transaction, without that transaction set on the command, is
                        ' refused.
                        sql_da.InsertCommand = sql_cmb.GetInsertCommand
                        sql_da.UpdateCommand = sql_cmb.GetUpdateCommand
                        sql_da.DeleteCommand = sql_cmb.GetDeleteCommand
                        sql_con.Open()
                        sql_tra = sql_con.BeginTransaction()

                        ' All three commands need the transaction, because Update may run any of
                        ' them depending on each row's state.
                        sql_da.InsertCommand.Transaction = sql_tra
                        sql_da.UpdateCommand.Transaction = sql_tra
                        sql_da.DeleteCommand.Transaction = sql_tra
                        ' Update sends one command per changed row, in table order. The first
                        ' failure throws, and the Catch rolls back every row already sent.
                        sql_da.Update(tabla)
                        sql_tra.Commit()
                        tabla.AcceptChanges()
                        sql_con.Close()

                    Catch ex As Exception
                        ' sql_tra is still Nothing if the failure came before BeginTransaction,
                        ' for example a missing key while the commands were generated. In that
                        ' case there is nothing to roll back.
                        If sql_tra IsNot Nothing Then sql_tra.Rollback()
                        sql_con.Close()
                        strError = ex.Message
                        If ex.InnerException IsNot Nothing Then
                            strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                        End If
                    End Try
                    sql_da.Dispose()
                    sql_cmb.Dispose()
                    If sql_tra IsNot Nothing Then sql_tra.Dispose()
                    sql_con.Dispose()
                    GC.Collect()

                End Using

            Case tipo_de_conexion.oleDB

                Using oleDB_con As New OleDb.OleDbConnection(strCadenaConexion)
                    Dim oleDB_da As New OleDb.OleDbDataAdapter("SELECT * FROM " & nombre_de_tabla, oleDB_con)

                    oleDB_da.MissingSchemaAction = MissingSchemaAction.AddWithKey
                    oleDB_da.AcceptChangesDuringUpdate = False
                    Dim oleDB_cmb As New OleDb.OleDbCommandBuilder(oleDB_da)
                    Dim oleDB_tra As OleDb.OleDbTransaction = Nothing

                    Try
                        oleDB_da.InsertCommand = oleDB_cmb.GetInsertCommand
                        oleDB_da.UpdateCommand = oleDB_cmb.GetUpdateCommand
                        oleDB_da.DeleteCommand = oleDB_cmb.GetDeleteCommand
                        oleDB_con.Open()
                        oleDB_tra = oleDB_con.BeginTransaction()

                        oleDB_da.InsertCommand.Transaction = oleDB_tra
                        oleDB_da.UpdateCommand.Transaction = oleDB_tra
                        oleDB_da.DeleteCommand.Transaction = oleDB_tra
                        oleDB_da.Update(tabla)
                        oleDB_tra.Commit()
                        tabla.AcceptChanges()
                        oleDB_con.Close()

                    Catch ex As Exception
                        If oleDB_tra IsNot Nothing Then oleDB_tra.Rollback()
                        oleDB_con.Close()
                        strError = ex.Message
                        If ex.InnerException IsNot Nothing Then
                            strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                        End If
                    End Try

                    oleDB_da.Dispose()
                    oleDB_cmb.Dispose()
                    If oleDB_tra IsNot Nothing Then oleDB_tra.Dispose()
                    oleDB_con.Dispose()
                    GC.Collect()

                End Using

            Case tipo_de_conexion.mySQL

                Using mysql_con As New MySql.Data.MySqlClient.MySqlConnection(strCadenaConexion)
                    Dim mysql_da As New MySql.Data.MySqlClient.MySqlDataAdapter("SELECT * FROM " & nombre_de_tabla, mysql_con)

                    mysql_da.MissingSchemaAction = MissingSchemaAction.AddWithKey
                    mysql_da.AcceptChangesDuringUpdate = False
                    Dim mysql_cmb As New MySql.Data.MySqlClient.MySqlCommandBuilder(mysql_da)
                    Dim mysql_tra As MySql.Data.MySqlClient.MySqlTransaction = Nothing

                    Try
                        mysql_da.InsertCommand = mysql_cmb.GetInsertCommand
                        mysql_da.UpdateCommand = mysql_cmb.GetUpdateCommand
                        mysql_da.DeleteCommand = mysql_cmb.GetDeleteCommand
                        mysql_con.Open()
                        mysql_tra = mysql_con.BeginTransaction()

                        mysql_da.InsertCommand.Transaction = mysql_tra
                        mysql_da.UpdateCommand.Transaction = mysql_tra
                        mysql_da.DeleteCommand.Transaction = mysql_tra
                        mysql_da.Update(tabla)
                        mysql_tra.Commit()
                        tabla.AcceptChanges()
                        mysql_con.Close()

                    Catch ex As Exception
                        If mysql_tra IsNot Nothing Then mysql_tra.Rollback()
                        mysql_con.Close()
                        strError = ex.Message
                        If ex.InnerException IsNot Nothing Then
                            strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                        End If
                    End Try

                    mysql_da.Dispose()
                    mysql_cmb.Dispose()
                    If mysql_tra IsNot Nothing Then mysql_tra.Dispose()
                    mysql_con.Dispose()
                    GC.Collect()

                End Using

            Case Else
                strError = "Este tipo de conexión no está admitida"
        End Select
    End Sub

    ''' <summary>
    ''' Saves changes the same way as acutalizar_tabla, but with the caller's SELECT, which can name
    ''' a subset of columns. Example: with "SELECT id, nombre FROM clientes" the generated update
    ''' sets only nombre, finds the row by id and compares the original values of the selected
    ''' columns; other columns are never written. The SELECT must read one table and include its
    ''' primary key, or command generation fails and the message lands in mensaje_de_error.
    ''' </summary>
    Public Sub actualizar_tabla_parcial(ByVal tabla As DataTable, ByVal sentencia_sql As String)
        strError = ""
        intNumeroRenglones = -1

        Select Case intTipoDeConexion

            Case tipo_de_conexion.SQL_Server

                Using sql_con As New SqlClient.SqlConnection(strCadenaConexion)
                    Dim sql_da As New SqlClient.SqlDataAdapter(sentencia_sql, sql_con)
                    sql_da.MissingSchemaAction = MissingSchemaAction.AddWithKey
                    sql_da.AcceptChangesDuringUpdate = False
                    Dim sql_cmb As New SqlClient.SqlCommandBuilder(sql_da)
                    Dim sql_tra As SqlClient.SqlTransaction = Nothing
                    Try
                        sql_da.InsertCommand = sql_cmb.GetInsertCommand
                        sql_da.UpdateCommand = sql_cmb.GetUpdateCommand
                        sql_da.DeleteCommand = sql_cmb.GetDeleteCommand
                        sql_con.Open()
                        sql_tra = sql_con.BeginTransaction()

                        sql_da.InsertCommand.Transaction = sql_tra
                        sql_da.UpdateCommand.Transaction = sql_tra
                        sql_da.DeleteCommand.Transaction = sql_tra
                        sql_da.Update(tabla)
                        sql_tra.Commit()
                        tabla.AcceptChanges()
                        sql_con.Close()

                    Catch ex As Exception
                        If sql_tra IsNot Nothing Then sql_tra.Rollback()
                        sql_con.Close()
                        strError = ex.Message
                        If ex.InnerException IsNot Nothing Then
                            strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                        End If
                    End Try
                    sql_da.Dispose()
                    sql_cmb.Dispose()
                    If sql_tra IsNot Nothing Then sql_tra.Dispose()
                    sql_con.Dispose()
                    GC.Collect()

                End Using

            Case tipo_de_conexion.oleDB

                Using oleDB_con As New OleDb.OleDbConnection(strCadenaConexion)
                    Dim oleDB_da As New OleDb.OleDbDataAdapter(sentencia_sql, oleDB_con)

                    oleDB_da.MissingSchemaAction = MissingSchemaAction.AddWithKey
                    oleDB_da.AcceptChangesDuringUpdate = False
                    Dim oleDB_cmb As New OleDb.OleDbCommandBuilder(oleDB_da)
                    Dim oleDB_tra As OleDb.OleDbTransaction = Nothing

                    Try
                        oleDB_da.InsertCommand = oleDB_cmb.GetInsertCommand
                        oleDB_da.UpdateCommand = oleDB_cmb.GetUpdateCommand
                        oleDB_da.DeleteCommand = oleDB_cmb.GetDeleteCommand
                        oleDB_con.Open()
                        oleDB_tra = oleDB_con.BeginTransaction()

                        oleDB_da.InsertCommand.Transaction = oleDB_tra
                        oleDB_da.UpdateCommand.Transaction = oleDB_tra
                        oleDB_da.DeleteCommand.Transaction = oleDB_tra
                        oleDB_da.Update(tabla)
                        oleDB_tra.Commit()
                        tabla.AcceptChanges()
                        oleDB_con.Close()

                    Catch ex As Exception
                        If oleDB_tra IsNot Nothing Then oleDB_tra.Rollback()
                        oleDB_con.Close()
                        strError = ex.Message
                        If ex.InnerException IsNot Nothing Then
                            strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                        End If
                    End Try

                    oleDB_da.Dispose()
                    oleDB_cmb.Dispose()
                    If oleDB_tra IsNot Nothing Then oleDB_tra.Dispose()
                    oleDB_con.Dispose()
                    GC.Collect()

                End Using

            Case tipo_de_conexion.mySQL

                Using mysql_con As New MySql.Data.MySqlClient.MySqlConnection(strCadenaConexion)
                    ' On MySQL the caller's SELECT passes through sql_mySQL before the builder
                    ' sees it. acutalizar_tabla builds its own SELECT and does not rewrite it.
                    Dim mysql_da As New MySql.Data.MySqlClient.MySqlDataAdapter(sql_mySQL(sentencia_sql), mysql_con)

                    mysql_da.MissingSchemaAction = MissingSchemaAction.AddWithKey
                    mysql_da.AcceptChangesDuringUpdate = False
                    Dim mysql_cmb As New MySql.Data.MySqlClient.MySqlCommandBuilder(mysql_da)
                    Dim mysql_tra As MySql.Data.MySqlClient.MySqlTransaction = Nothing

                    Try
                        mysql_da.InsertCommand = mysql_cmb.GetInsertCommand
                        mysql_da.UpdateCommand = mysql_cmb.GetUpdateCommand
                        mysql_da.DeleteCommand = mysql_cmb.GetDeleteCommand
                        mysql_con.Open()
                        mysql_tra = mysql_con.BeginTransaction()

                        mysql_da.InsertCommand.Transaction = mysql_tra
                        mysql_da.UpdateCommand.Transaction = mysql_tra
                        mysql_da.DeleteCommand.Transaction = mysql_tra
                        mysql_da.Update(tabla)
                        mysql_tra.Commit()
                        tabla.AcceptChanges()
                        mysql_con.Close()

                    Catch ex As Exception
                        If mysql_tra IsNot Nothing Then mysql_tra.Rollback()
                        mysql_con.Close()
                        strError = ex.Message
                        If ex.InnerException IsNot Nothing Then
                            strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                        End If
                    End Try

                    mysql_da.Dispose()
                    mysql_cmb.Dispose()
                    If mysql_tra IsNot Nothing Then mysql_tra.Dispose()
                    mysql_con.Dispose()
                    GC.Collect()

                End Using

            Case Else
                strError = "Este tipo de conexión no está admitida"
        End Select
    End Sub

    ''' <summary>
    ''' Uses OLE DB for every instance type but MySQL. Returns True only if a column whose name equals
    ''' campo exists in tabla. On error it returns False with the reason in mensaje_de_error, so
    ''' False alone does not mean the column is missing.
    ''' </summary>
    Public Function existe_campo_oleDB(ByVal campo As String, ByVal tabla As String) As Boolean

        ' MySQL (MariaDB) reads the columns of the connected database from INFORMATION_SCHEMA;
        ' the OLE DB path below cannot run there.
        If intTipoDeConexion = tipo_de_conexion.mySQL Then
            Dim mysqlCon As New MySql.Data.MySqlClient.MySqlConnection(strCadenaConexion)
            Dim mysqlDa As New MySql.Data.MySqlClient.MySqlDataAdapter("SELECT COLUMN_NAME FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = @tabla", mysqlCon)
            Dim mysqlDt As New DataTable
            Dim existe As Boolean = False
            strError = ""
            intNumeroRenglones = -1
            ' The table name is a parameter. Nothing is sent as "", which matches no table, so the
            ' result is False with no error.
            mysqlDa.SelectCommand.Parameters.AddWithValue("@tabla", If(tabla, ""))
            Try
                mysqlCon.Open()
                mysqlDa.Fill(mysqlDt)
                For reg As Integer = 0 To mysqlDt.Rows.Count - 1
                    If mysqlDt.Rows(reg)("COLUMN_NAME").ToString = campo Then
                        existe = True
                        Exit For
                    End If
                Next
                mysqlCon.Close()
            Catch ex As Exception
                mysqlCon.Close()
                strError = ex.Message
                If ex.InnerException IsNot Nothing Then
                    strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
                End If
            End Try

            mysqlCon.Dispose()
            mysqlDa.Dispose()
            mysqlDt.Dispose()
            GC.Collect()
            Return existe
        End If

        Dim oleDBC As New OleDb.OleDbConnection(strCadenaConexion)
        Dim resultado As Boolean = False
        Dim dt As New DataTable
        strError = ""
        intNumeroRenglones = -1
        resultado = False
        Try
            oleDBC.Open()
            ' The restriction array follows the OLE DB order of catalog, schema, table and column,
            ' so only the table slot narrows the list. Same-named tables in different schemas or
            ' catalogs all contribute their columns.
            dt = oleDBC.GetOleDbSchemaTable(System.Data.OleDb.OleDbSchemaGuid.Columns, New Object() {Nothing, Nothing, tabla, Nothing})
            For reg As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(reg)("COLUMN_NAME").ToString = campo Then
                    resultado = True
                    Exit For
                End If
            Next
            oleDBC.Close()
        Catch ex As Exception
            oleDBC.Close()
            strError = ex.Message
            If ex.InnerException IsNot Nothing Then
                strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
            End If
        End Try

        oleDBC.Dispose()
        dt.Dispose()
        GC.Collect()
        Return resultado
    End Function

    ''' <summary>
    ''' Builds a connection string. Which arguments matter depends on the type: servidor_BD and
    ''' base_de_datos for SQL Server and ODBC, rutaBD for OLE DB, servidor_BD and base_de_datos for
    ''' MySQL too.
    ''' </summary>
    Public Function genera_cadena_conexion(ByVal tipo_conexion As tipo_de_conexion, ByVal servidor_BD As String, ByVal base_de_datos As String, ByVal usuario_BD As String, ByVal contrasena_bd As String, ByVal rutaBD As String, ByVal seguridad_integrada As Boolean) As String
        Dim cadena_conexion As String = Nothing
        strError = ""
        Select Case tipo_conexion

            Case tipo_de_conexion.SQL_Server
                Dim sqlCadena As New SqlClient.SqlConnectionStringBuilder
                ' Each argument is written as given. Empty values still produce a string, and any
                ' error appears only when something tries to open it.
                sqlCadena.DataSource = servidor_BD
                sqlCadena.InitialCatalog = base_de_datos
                sqlCadena.UserID = usuario_BD
                sqlCadena.Password = contrasena_bd
                ' Keeps the password in the connection's ConnectionString after it opens, instead
                ' of letting the provider drop it.
                sqlCadena.PersistSecurityInfo = True
                ' When True, the Windows account of the running process logs in instead of UserID
                ' and Password.
                sqlCadena.IntegratedSecurity = seguridad_integrada
                ' 0 makes Open wait without limit for the server, instead of giving up after the
                ' default 15 seconds.
                sqlCadena.ConnectTimeout = 0
                cadena_conexion = sqlCadena.ConnectionString
                sqlCadena = Nothing
                GC.Collect()

            Case tipo_de_conexion.oleDB
                'Inicializamos el generador de cadena
                Dim oleDB As New System.Data.OleDb.OleDbConnectionStringBuilder
                ' Jet 4.0 is a 32-bit provider, so the OLE DB strings built here open only in a
                ' 32-bit process.
                oleDB.Provider = "Microsoft.Jet.Oledb.4.0" 'Inicializamos el proveedor
                oleDB.DataSource = rutaBD 'Indica la ruta de la base de datos
                ' ObtenerExtension para saber si es una hoja de calculo de Excel
                Dim TipoExcel As String = rutaBD.Split("/"c)(rutaBD.Split("/"c).Length - 1).Split("."c)(1)
                If TipoExcel = "xls" OrElse TipoExcel = "xlsx" _
                OrElse TipoExcel = "xlsm" OrElse TipoExcel = "csv" Then
                    ' HDR=Yes reads the first sheet row as column names, and IMEX=1 reads columns
                    ' with mixed content as text.
                    oleDB("Extended Properties") = "Excel 8.0;HDR=Yes;IMEX=1"
                Else
                    ' Si no es de excel, le pasemos el usuario y la contraseña
                    oleDB("Password") = contrasena_bd
                    oleDB("User Id") = usuario_BD
                    oleDB.PersistSecurityInfo = True
                End If
                cadena_conexion = oleDB.ConnectionString
                oleDB = Nothing
                GC.Collect()

            Case tipo_de_conexion.Odbc
                Dim OdbcCadena As New System.Data.Odbc.OdbcConnectionStringBuilder
                ' Driver names the installed ODBC driver called "SQL Server". Server, database and
                ' login go in as plain keys with no integrated-security option, so
                ' seguridad_integrada has no effect in this case.
                OdbcCadena.Driver = "SQL Server"
                OdbcCadena.Add("Server", servidor_BD)
                OdbcCadena.Add("Database", base_de_datos)
                OdbcCadena.Add("Uid", usuario_BD)
                OdbcCadena.Add("Pwd", contrasena_bd)
                cadena_conexion = OdbcCadena.ConnectionString
                OdbcCadena = Nothing
                GC.Collect()

            Case tipo_de_conexion.mySQL
                Dim mysqlCadena As New MySql.Data.MySqlClient.MySqlConnectionStringBuilder
                ' seguridad_integrada and rutaBD are not used for MySQL; only server, database and
                ' login are set.
                mysqlCadena.Server = servidor_BD
                mysqlCadena.Database = base_de_datos
                mysqlCadena.UserID = usuario_BD
                mysqlCadena.Password = contrasena_bd
                mysqlCadena.PersistSecurityInfo = True
                cadena_conexion = mysqlCadena.ConnectionString
                mysqlCadena = Nothing
                GC.Collect()

            Case Else
                cadena_conexion = ""
                strError = "Error: Este tipo de conexión no está adminitada"
        End Select

        Return cadena_conexion
    End Function

    ''' <summary>
    ''' Queues a SELECT for llenar_tabla_dataset(DataSet) under the table name it will fill. The key
    ''' is nombre_tabla and the value is sentencia_sql, the reverse of the parameter order. A name
    ''' already queued throws ArgumentException, and queued entries remain for every later load.
    ''' </summary>
    Public Sub agregar_sentencia(ByVal sentencia_sql As String, ByVal nombre_tabla As String)
        colSentencias.Add(nombre_tabla, sentencia_sql)
    End Sub

#Region "Procedimientos almacenados"

    Public Sub agrega_parametro(ByVal nombre As String, ByVal tipo_parametro As SqlDbType, ByVal valor As Object)
        Dim r As DataRow = Nothing
        r = _dtbParametros.NewRow
        r("Nombre") = nombre
        r("Tipo") = tipo_parametro
        r("Valor") = valor
        _dtbParametros.Rows.Add(r)
        r = Nothing
        GC.Collect()
    End Sub

    ''' <summary>
    ''' Runs a stored procedure on the given SQL Server connection and returns its RETURN value as
    ''' text, for example "0" for a procedure that ends with RETURN 0 or has no RETURN. On failure
    ''' it returns "Error: " plus the message. Queued parameters are sent but not cleared, and
    ''' mensaje_de_error is not reset first, so an earlier message survives a successful call.
    ''' </summary>
    Public Function ejecutar_sp_remoto(ByVal cadena_de_conexion As String, ByVal nombre_sp As String, ByVal tabla1 As DataTable, ByVal tabla2 As DataTable, ByVal tabla3 As DataTable) As String
        Dim valor_salida As String = Nothing

        Dim sqlCon As New SqlClient.SqlConnection(cadena_de_conexion)
        Dim sqlCmd As New SqlClient.SqlCommand(nombre_sp, sqlCon)
        Dim result As SqlClient.SqlParameter = Nothing

        sqlCmd.CommandType = CommandType.StoredProcedure
        ' The return-value parameter is added first. SqlClient binds it by its direction rather
        ' than by name, so the procedure does not need a parameter called RetValue.
        result = sqlCmd.Parameters.Add("RetValue", SqlDbType.Int)
        result.Direction = ParameterDirection.ReturnValue
        Dim r As DataRow
        Dim t As SqlDbType
        For i As Integer = 0 To _dtbParametros.Rows.Count - 1
            r = _dtbParametros.Rows(i)
            ' Enum.Parse accepts the member name in any case, or its number, so the text stored by
            ' agrega_parametro maps back to the same SqlDbType.
            t = CType([Enum].Parse(GetType(SqlDbType), r("Tipo").ToString, True), SqlDbType)
            sqlCmd.Parameters.Add(r("Nombre").ToString, t)
            sqlCmd.Parameters(r("Nombre").ToString).Direction = ParameterDirection.Input
            sqlCmd.Parameters(r("Nombre").ToString).Value = r("Valor")
        Next


        ' A table is sent only when it has rows; AddWithValue with a DataTable creates a
        ' table-valued parameter whose columns must fit the procedure's table type. Each table
        ' must not be Nothing, because Rows.Count is read before the Try.
        If tabla1.Rows.Count > 0 Then
            sqlCmd.Parameters.AddWithValue("@Tabla", tabla1)

        End If

        If tabla2.Rows.Count > 0 Then
            sqlCmd.Parameters.AddWithValue("@Metodo", tabla2)

        End If

        If tabla3.Rows.Count > 0 Then
            sqlCmd.Parameters.AddWithValue("@Comp", tabla3)

        End If

        Try

            sqlCon.Open()
            sqlCmd.ExecuteNonQuery()
            ' result.Value is read after ExecuteNonQuery, once the return value has been filled
            ' in.
            valor_salida = result.Value.ToString

        Catch ex As Exception
            valor_salida = "Error: " & ex.Message
            strError = ex.Message
            If ex.InnerException IsNot Nothing Then
                strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
            End If
        End Try

        sqlCon.Close()
        sqlCon.Dispose()
        sqlCmd.Dispose()
        result = Nothing
        GC.Collect()

        Return valor_salida
    End Function

    ''' <summary>
    ''' Same as ejecutar_sp_remoto, but on the instance's own connection string and without table
    ''' parameters. It resets mensaje_de_error first and empties the parameter table afterwards, on
    ''' success and failure alike, so each call's parameters are added just before it. No
    ''' CommandTimeout is set, so the provider's default applies.
    ''' </summary>
    Public Function ejecutar_sp(ByVal nombre_sp As String) As String

        Dim valor_salida As String = Nothing

        Dim sqlCon As New SqlClient.SqlConnection(cadena_de_Conexion)
        Dim sqlCmd As New SqlClient.SqlCommand(nombre_sp, sqlCon)
        Dim result As SqlClient.SqlParameter = Nothing
        strError = ""
        sqlCmd.CommandType = CommandType.StoredProcedure
        result = sqlCmd.Parameters.Add("RetValue", SqlDbType.Int)
        result.Direction = ParameterDirection.ReturnValue

        Dim r As DataRow
        Dim t As SqlDbType
        For i As Integer = 0 To _dtbParametros.Rows.Count - 1
            r = _dtbParametros.Rows(i)
            t = CType([Enum].Parse(GetType(SqlDbType), r("Tipo").ToString, True), SqlDbType)
            sqlCmd.Parameters.Add(r("Nombre").ToString, t)
            sqlCmd.Parameters(r("Nombre").ToString).Direction = ParameterDirection.Input
            sqlCmd.Parameters(r("Nombre").ToString).Value = r("Valor")
        Next

        Try

            sqlCon.Open()
            sqlCmd.ExecuteNonQuery()
            valor_salida = result.Value.ToString

        Catch ex As Exception
            valor_salida = "Error: " & ex.Message
            strError = ex.Message
            If ex.InnerException IsNot Nothing Then
                strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
            End If
        End Try

        _dtbParametros.Rows.Clear()
        sqlCon.Close()
        sqlCon.Dispose()
        sqlCmd.Dispose()
        result = Nothing
        GC.Collect()

        Return valor_salida
    End Function

    ''' <summary>
    ''' Runs a stored procedure on the given SQL Server connection with no time limit and returns
    ''' its first result set through tabla. Queued parameters are sent and left in place, and
    ''' mensaje_de_error is written only on failure. If the procedure returns no result set,
    ''' Tables(0) throws and tabla keeps whatever it held before.
    ''' </summary>
    Public Sub leer_sp_remoto(ByVal cadena_de_conexion As String, ByVal nombre_sp As String, ByRef tabla As DataTable)

        Dim sqlCom As New SqlClient.SqlCommand(nombre_sp)
        Dim sqlDa As SqlClient.SqlDataAdapter = Nothing
        Dim ds As New DataSet
        Try
            sqlCom.CommandType = CommandType.StoredProcedure
            sqlCom.CommandTimeout = 0
            Dim r As DataRow
            Dim t As SqlDbType
            For i As Integer = 0 To _dtbParametros.Rows.Count - 1
                r = _dtbParametros.Rows(i)
                t = CType([Enum].Parse(GetType(SqlDbType), r("Tipo").ToString, True), SqlDbType)
                sqlCom.Parameters.Add(r("Nombre").ToString, t)
                sqlCom.Parameters(r("Nombre").ToString).Direction = ParameterDirection.Input
                sqlCom.Parameters(r("Nombre").ToString).Value = r("Valor")
            Next

            ' The connection is created inside the Try, so it is still Nothing if building the
            ' parameters fails. That is why the cleanup tests it before calling Dispose.
            sqlCom.Connection = New SqlClient.SqlConnection(cadena_de_conexion)
            sqlCom.Connection.Open()
            sqlDa = New SqlClient.SqlDataAdapter(sqlCom)
            sqlDa.Fill(ds)
            ' Result sets after the first are filled into ds but not handed back. Disposing ds
            ' below does not empty the table the caller receives.
            tabla = ds.Tables(0)
            sqlCom.Connection.Close()
            sqlDa.Dispose()

        Catch ex As Exception
            strError = ex.Message
            If ex.InnerException IsNot Nothing Then strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
        End Try
        If sqlCom.Connection IsNot Nothing Then sqlCom.Connection.Dispose()
        sqlCom.Dispose()
        ds.Dispose()
        GC.Collect()
    End Sub

    Public Sub leer_sp_remoto(ByVal cadena_de_conexion As String, ByVal nombre_sp As String, ByRef tabla_devuelta As DataTable, ByVal tabla_valores As DataTable)

        Dim sqlCom As New SqlClient.SqlCommand(nombre_sp)
        Dim sqlDa As SqlClient.SqlDataAdapter = Nothing
        Dim ds As New DataSet
        Try
            sqlCom.CommandType = CommandType.StoredProcedure
            sqlCom.CommandTimeout = 0
            Dim r As DataRow
            Dim t As SqlDbType
            For i As Integer = 0 To _dtbParametros.Rows.Count - 1
                r = _dtbParametros.Rows(i)
                t = CType([Enum].Parse(GetType(SqlDbType), r("Tipo").ToString, True), SqlDbType)
                sqlCom.Parameters.Add(r("Nombre").ToString, t)
                sqlCom.Parameters(r("Nombre").ToString).Direction = ParameterDirection.Input
                sqlCom.Parameters(r("Nombre").ToString).Value = r("Valor")
            Next

            If tabla_valores.Rows.Count > 0 Then
                sqlCom.Parameters.AddWithValue("@Tabla", tabla_valores)
            End If
            sqlCom.Connection = New SqlClient.SqlConnection(cadena_de_conexion)
            sqlCom.Connection.Open()
            sqlDa = New SqlClient.SqlDataAdapter(sqlCom)
            sqlDa.Fill(ds)
            tabla_devuelta = ds.Tables(0)
            sqlCom.Connection.Close()
            sqlDa.Dispose()

        Catch ex As Exception
            strError = ex.Message
            If ex.InnerException IsNot Nothing Then strError &= ControlChars.Lf & "Error interno: " & ex.InnerException.Message
        End Try
        If sqlCom.Connection IsNot Nothing Then sqlCom.Connection.Dispose()
        sqlCom.Dispose()
        ds.Dispose()
        GC.Collect()
    End Sub

#End Region


    ''' <summary>
    ''' The mySQL type's reading of the Access forms the program's SQL uses that MariaDB reads
    ''' otherwise: a statement that begins SELECT TOP n ends with LIMIT n; name + 'text' + name joins
    ''' with CONCAT; ISNULL gives Access's True, -1; a column "text" AS name is a text, not a name,
    ''' and a column NULL AS name is Binary, as Access types it; INSERT INTO t SELECT with no column
    ''' list gets the names of its SELECT list, which Access matches by name. (Backslashes in
    ''' literals, IIF, VAL and CINT are the database's: see run and esquema.sql.)
    ''' </summary>
    Private Shared Function sql_mySQL(ByVal sql As String) As String
        ' IgnoreCase lets keywords match in any case, and Singleline lets the TOP rule span a
        ' statement written over several lines. The CONCAT rule matches no keywords and runs
        ' without these options.
        Const opciones As RegexOptions = RegexOptions.IgnoreCase Or RegexOptions.Singleline
        ' Anchored at the start, so only a statement that begins with SELECT TOP changes, not a
        ' subquery. Trailing spaces and semicolons are dropped so that LIMIT lands after the last
        ' clause: "SELECT TOP 10 * FROM t ORDER BY f;" becomes "SELECT * FROM t ORDER BY f LIMIT
        ' 10".
        sql = Regex.Replace(sql, "^\s*SELECT\s+TOP\s+(\d+)\s+(.*?)[\s;]*$", "SELECT $2 LIMIT $1", opciones)
        ' Matches exactly a name, a literal and a name; the lookbehind keeps a match from starting
        ' in the middle of a name. Example: "a.nombre + ' ' + a.apellido" becomes
        ' "CONCAT(a.nombre, ' ', a.apellido)". A literal containing a quote, or a third + term, is
        ' not part of a match.
        sql = Regex.Replace(sql, "(?<![\w.])([\w.]+)\s*\+\s*('[^']*')\s*\+\s*([\w.]+)", "CONCAT($1, $2, $3)")
        ' The lookbehind skips an ISNULL already preceded by "-" or by a word character, so a
        ' second pass adds no second minus and a name such as MYISNULL stays as it is. In a WHERE,
        ' -1 is still non-zero, so ISNULL(f) keeps working as a condition.
        sql = Regex.Replace(sql, "(?<![-\w])ISNULL\s*\(", "-ISNULL(", opciones)
        ' Applies only to a double-quoted item that directly follows SELECT or a comma, precedes
        ' AS, and contains no quote of either kind. SELECT "Activo" AS estado becomes SELECT
        ' 'Activo' AS estado. Double quotes elsewhere, such as in a WHERE, are left alone.
        sql = Regex.Replace(sql, "(?<=(?:,|SELECT)\s*)""([^""']*)""(?=\s+AS\s)", "'$1'", opciones)
        ' Uses the same position rule as the quoted text: ", NULL AS foto" becomes ", CAST(NULL AS
        ' BINARY) AS foto". A NULL elsewhere, as in IS NULL, is not followed by AS and stays as it
        ' is.
        sql = Regex.Replace(sql, "(?<=(?:,|SELECT)\s*)NULL(?=\s+AS\s)", "CAST(NULL AS BINARY)", opciones)
        ' The lookahead checks for SELECT without consuming it, so the match ends just before
        ' SELECT and its length marks where the column list goes. Group 1 is the select list up to
        ' FROM. A list containing * fails [^*]. An INSERT that already has a column list after a
        ' space also fails, because the word after the table is then not SELECT.
        Dim insercion As Match = Regex.Match(sql, "^\s*INSERT\s+INTO\s+\S+\s+(?=SELECT\s+(?:DISTINCT\s+)?([^*]*?)\s+FROM\s)", opciones)
        If insercion.Success Then
            ' Each item of the list (commas inside one level of brackets stay in it) ends with its name.
            Dim nombres = From c As Match In Regex.Matches(insercion.Groups(1).Value, "(?:[^,()]|\([^()]*\))+") Select Regex.Match(c.Value, "\w+(?=\s*$)").Value
            ' Example: "INSERT INTO hist SELECT t.id, CONCAT(a, ' ', b) AS nombre, NOW() AS f FROM
            ' t" yields the names id, nombre and f, and becomes "INSERT INTO hist (id, nombre, f)
            ' SELECT ...". The CONCAT rule runs first, so its commas sit inside brackets and stay
            ' in one item.
            sql = sql.Insert(insercion.Length, "(" & String.Join(", ", nombres) & ") ")
        End If
        Return sql
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' Para detectar llamadas redundantes

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue makes a second Dispose do nothing, so _dtbParametros is disposed only
        ' once.
        If Not Me.disposedValue Then
            If disposing Then
            End If

            ' The fields are blanked whether or not disposing is True. Afterwards the type is 0,
            ' which matches no Case, and colSentencias is Nothing, so the instance cannot be used
            ' again.
            strCadenaConexion = Nothing
            strError = Nothing
            intTipoDeConexion = Nothing
            intNumeroRenglones = Nothing
            colSentencias = Nothing
            _dtbParametros.Dispose()
        End If
        Me.disposedValue = True
    End Sub

    ' Visual Basic agregó este código para implementar correctamente el modelo descartable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Ponga el código de limpieza en Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


End Class
End Namespace
