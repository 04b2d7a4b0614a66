' Keeps the program's Access database and its companion files recoverable across backups, restores
' and schema upgrades. Respaldar zips FacturaD.mdb, Licencia.lic and the certificate, key and logo
' files listed for the companies into a .rsp archive. AutoRespaldarMes calls Respaldar for the
' respaldos folder when no .rsp file there was created in the current month. Cargar_respaldo
' reverses this: it extracts each archive entry over the program folder once RutaDentroDe confirms
' the entry stays inside it, and keeps a .ori copy of each file it replaces. ActualizarBaseDeDatos
' runs an ordered chain of version blocks through one clsConectorBD, records the label of each
' block that finished without error, and writes the last label into configuracion.conf_version.
' Errors are shown or logged rather than thrown, and VersionesActualizadas accumulates a readable
' summary of the applied steps.
Imports System.Data.OleDb
Imports System.IO
Imports System.IO.Directory

''' <summary>
''' No connection or file handle is kept between calls: each public method opens its own connector
''' or archive and releases it before returning, so one instance can serve several calls. Apart from
''' the disposal flag, the only field the shown methods write is VersionesActualizadas, and Dispose
''' has nothing to release.
''' </summary>
Public Class clsActualizacionBase
    Implements IDisposable
    Private Property dbDecrypt As Integer
    Public MensajeDeError As String = ""
    ''' <summary>
    ''' Written by ActualizarBaseDeDatos only. A forced run overwrites it with the compaction line,
    ''' and every run that reaches the version update then appends one line per recorded label. A
    ''' caller that reuses one instance for several unforced runs therefore sees lines from all of
    ''' them. Each line ends in vbNewLine, so the text can be shown as it is.
    ''' </summary>
    Public VersionesActualizadas As String = ""
    ''' <summary>
    ''' Realiza un respaldo automático del sistema al cambio de mes.
    ''' </summary>
    Public Sub AutoRespaldarMes()
        'Obtra la ruta donde se encontraría el respaldo automático
        Dim rutaRespaldo As String = Application.StartupPath() & "\respaldos"
        'Obtiene el mes actual
        Dim mesActual As Integer = Now.Month
        ' Starts False, so an empty folder, a folder holding only files from other months, and a
        ' folder created just below all lead to a new backup.
        Dim existeDelMes As Boolean = False
        ' Folder creation and the call to Respaldar both sit inside this Try, so any failure is
        ' reported to the user and never reaches the caller. Respaldar shows its own message for
        ' zip errors and returns False, and this method does not inspect that result. The new name
        ' uses the ddMMMyyyy pattern, where MMM is the month abbreviation of the current culture.
        Try
            ' Any .rsp file in the folder counts, manual backups included. Both the month and the
            ' year are compared, so only a file created in the current month suppresses this
            ' month's backup. A file copied into the folder carries the time
            ' of the copy as its creation time.
            If Directory.Exists(rutaRespaldo) Then
                'Buscamos el archivo en la carpeta de respaldos
                For Each respaldo As FileInfo In New DirectoryInfo(rutaRespaldo).GetFiles("*.rsp")
                    'Verificamos si el mes en que fue creado existe
                    If respaldo.CreationTime.Month = mesActual AndAlso respaldo.CreationTime.Year = Now.Year Then existeDelMes = True
                Next
            Else
                'Si la carpeta no exite la creamos
                Directory.CreateDirectory(rutaRespaldo)
            End If
            'Si no hay un respaldo de este mes lo creamos
            If Not existeDelMes Then Respaldar(rutaRespaldo, "AutoRespaldo_" & Now.ToString("ddMMMyyyy") & ".rsp")
        Catch ex As Exception
            'En caso de error enviamos una alerta al usuario
            MessageBoxes.Show("Ocurrio un error al generar un respaldo automático del sistema" &
                                        "Por favor realize usted mismo un respaldo mensualmente." & Chr(13) & Chr(10) &
                                        ex.Message, "Error al respaldar automáticamente")
        End Try
    End Sub
    ''' <summary>
    ''' Función auxiliar para guardar los archivos de respaldo de la base de datos y la licencia del usuario
    ''' </summary>
    ''' <param name="rutaRespaldo">Ruta donde se guardará el archivo de respaldo</param>
    ''' <param name="nombreRespaldo">Nombre que tendrá el archivo de respaldo que se creará</param>
    ''' <returns>Verdadero si el archivo de respaldo existe al terminar</returns>
    Public Function Respaldar(ByVal rutaRespaldo As String, ByVal nombreRespaldo As String) As Boolean
        Dim archivos As New List(Of String)
        ' Declared outside the Try and assigned first inside it, so the existence check at the end
        ' always has a name to test, even when an exception skipped the rest.
        Dim nombre As String = ""
        ' Errors anywhere in reading the company paths, building the archive or saving it are
        ' shown in a message box and swallowed. The caller learns the outcome only from the
        ' Boolean returned at the end.
        Try
            'Cadena igual al nombre ingresado
            nombre = nombreRespaldo
            'Si no se especificó una ruta, usamos la carpeta respaldos al interior la carpeta del programa
            If rutaRespaldo = "" Then
                ' An empty path means the default folder under the program directory, which is
                ' created when missing. A non-empty path is used exactly as given and is not
                ' created here.
                rutaRespaldo = Application.StartupPath() & "\respaldos"
                'Si se selecciona la carpeta default para respaldos y esta no existe la creamos
                If Not Directory.Exists(rutaRespaldo) Then Directory.CreateDirectory(rutaRespaldo)
            End If

            ' The connector is built from the saved connection settings and stays open while the
            ' file list is read and the archive is written. Its query returns one row per company
            ' with the stored paths of the certificate, key and logo, and those values are used as
            ' file paths on this machine.
            Using conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
                'Obtenemos los archivos de los certificados de todas las empresas
                Dim rutas As DataTable = conector.consultar_tabla("SELECT emp_archivocertificado AS CER, emp_archivollave AS LLAVE, emp_archivologo AS LOGO FROM cat_empresas")
                ' AddFile only registers each file; the file contents are read when Save runs,
                ' which is still inside the connector's Using block.
                Using respaldoZip As New Ionic.Zip.ZipFile()
                    'Deshabilitamos el multiprocesamiento para equipos de un núcleo
                    respaldoZip.ParallelDeflateThreshold = -1
                    ' The database and the license go to the root of the archive because their
                    ' directory path inside the archive is empty. Cargar_respaldo relies on this
                    ' when it matches the entries by the bare names FacturaD.mdb and Licencia.lic.
                    ' Either file is silently left out when it is missing.
                    If System.IO.File.Exists(Application.StartupPath() & "\FacturaD.mdb") Then respaldoZip.AddFile(Application.StartupPath() & "\FacturaD.mdb", "")
                    If System.IO.File.Exists(Application.StartupPath() & "\Licencia.lic") Then respaldoZip.AddFile(Application.StartupPath() & "\Licencia.lic", "")
                    ' Each company can add up to three files. Every file lands at the root, so
                    ' entries are told apart only by file name. DotNetZip does not accept two
                    ' entries with the same name, so the Contains test keeps the first file of a
                    ' given name and skips later ones. Example: two companies whose certificates
                    ' are both named sello.cer, in different folders, yield a single sello.cer
                    ' entry holding the first company's file.
                    For Each r As DataRow In rutas.Rows
                        'Solo agregamos los archivos que existan y que no estén previamente agregados
                        If System.IO.File.Exists(r("CER").ToString) And Not respaldoZip.EntryFileNames.Contains(System.IO.Path.GetFileName(r("CER").ToString)) Then respaldoZip.AddFile(r("CER").ToString, "")
                        ' The key file follows the same rule. A NULL column turns into an empty
                        ' string through ToString, and File.Exists returns False for that, so a
                        ' company with no stored path adds nothing.
                        If System.IO.File.Exists(r("LLAVE").ToString) And Not respaldoZip.EntryFileNames.Contains(System.IO.Path.GetFileName(r("LLAVE").ToString)) Then respaldoZip.AddFile(r("LLAVE").ToString, "")
                        ' The logo follows the same rule. Because And is used rather than AndAlso,
                        ' the name lookup also runs when the file is absent; it only reads the
                        ' entry list.
                        If System.IO.File.Exists(r("LOGO").ToString) And Not respaldoZip.EntryFileNames.Contains(System.IO.Path.GetFileName(r("LOGO").ToString)) Then respaldoZip.AddFile(r("LOGO").ToString, "")
                    Next
                    ' The archive is written to rutaRespaldo plus a backslash plus the given name.
                    ' The name is used unchanged, so callers supply the .rsp extension themselves,
                    ' as AutoRespaldarMes and the forced upgrade do.
                    respaldoZip.Save(rutaRespaldo & "\" & nombre)
                End Using
            End Using
        Catch ex As Exception
            ' After the message, the method falls through to the existence check below rather than
            ' returning False directly.
            MessageBoxes.Show("Error al interno al respaldar el sistema: " & ex.Message, "Error al crear respaldo", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The result only says whether a file exists at the target path afterwards, so a file
        ' already there under the same name also yields True.
        Return File.Exists(rutaRespaldo & "\" & nombre)
    End Function
    ''' <summary>
    ''' Función auxiliar para cargar un archivo de respaldo de la base de datos y la licencia del usuario
    ''' </summary>
    ''' <param name="rutaRespaldo">Ruta o nombre del archivo de respaldo que se cargará</param>
    ''' <returns>Verdadero si el respaldo fue cargado</returns>
    Public Function Cargar_respaldo(ByVal rutaRespaldo As String) As Boolean
        ' Becomes True only after every entry has been processed without an exception. An early
        ' exit on a declined size warning and any caught error both leave it False.
        Dim respuesta As Boolean = False
        Try
            ' The argument may be a full path or just a file name. When nothing exists at the
            ' given text, it is treated as a name inside the respaldos folder: for example,
            ' AutoRespaldo_x.rsp becomes StartupPath\respaldos\AutoRespaldo_x.rsp. If that file is
            ' missing too, ZipFile.Read throws and the Catch below reports the error.
            If Not File.Exists(rutaRespaldo) Then
                rutaRespaldo = Application.StartupPath & "\respaldos\" & rutaRespaldo
            End If
            If Not rutaRespaldo = "" Then
                'Abrimos el archivo de respaldo y revisamos cada uno de sus archivos
                Using ArchivoRespaldoBD As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(rutaRespaldo)
                    ' Entries are handled one at a time in archive order. The .ori copy, the
                    ' extraction and any license reload finish for one entry before the next entry
                    ' starts. A later failure or a declined warning does not undo files already
                    ' extracted for earlier entries.
                    For Each e As Ionic.Zip.ZipEntry In ArchivoRespaldoBD
                        'Solo se procesan los archivos cuyo destino queda dentro de la carpeta del programa
                        If Not RutaDentroDe(Application.StartupPath(), e.FileName) OrElse Not RutaDentroDe(Directory.GetCurrentDirectory(), e.FileName) Then
                            Continue For
                        End If
                        ' Only the database gets the size comparison. The license, certificates,
                        ' keys and logos are replaced without asking.
                        If e.FileName = "FacturaD.mdb" Then
                            Dim archivoBD As New FileInfo(Application.StartupPath() & "\FacturaD.mdb")
                            ' True when there is no current database, or when the current file is
                            ' not larger than the entry's uncompressed size. The warning therefore
                            ' fires only when the current file is strictly larger. Example: a
                            ' current file of 4,000,000 bytes and an entry of 3,500,000 bytes give
                            ' False, so the user is asked; equal sizes give True and no question.
                            Dim archivoBDrespaldo_menor As Boolean = Not archivoBD.Exists OrElse archivoBD.Length <= e.UncompressedSize
                            If Not archivoBDrespaldo_menor Then
                                'Si el archivo es menor, advertimos de datos perdidos si se sobre-escribe el actual.
                                'Si el archivo a cargar es igual o más grande se sobrescribe sin mensaje de advertencia
                                If MessageBoxes.Show("El respaldo que esta intentado cargar contiene una base de datos de menor tamaño" & Chr(13) & Chr(10) &
                                               "a la que tiene actualmente. Esto significa que tiene menos información y por la tanto" & Chr(13) & Chr(10) &
                                               "podría ser menos reciente. ¿Desea cargarla de todas formas?",
                                               "ADVERTENCIA BASE DE DATOS OBSOLETA",
                                               MessageBoxButtons.YesNo,
                                               MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then
                                    ' Returning from inside the Using disposes the archive. The
                                    ' method ends with False, and nothing is reported as an error.
                                    Return False 'Salimos de la función 
                                End If
                            End If
                        End If
                        'Generamos respaldos de los archivos que se sobre-escribirán
                        If System.IO.File.Exists(Application.StartupPath() & "\" & e.FileName) Then
                            ' The file about to be replaced is copied beside itself with .ori
                            ' appended. This overwrites any .ori left by an earlier restore, so
                            ' only the state just before the latest restore is kept. The copy is
                            ' made before extraction, so it remains even if the extraction then
                            ' fails.
                            System.IO.File.Copy(Application.StartupPath() & "\" & e.FileName, Application.StartupPath() & "\" & e.FileName & ".ori", True)
                        End If
                        ' This path is relative, so it resolves against the process's current
                        ' directory, not against the program folder used for the .ori copy and for
                        ' the extraction.
                        If System.IO.File.Exists(e.FileName & ".tmp") Then
                            System.IO.File.Delete(e.FileName & ".tmp")
                        End If

                        'Extraemos el archivo sobrescribiendo el actual
                        e.Extract(Application.StartupPath(), Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
                        ' As soon as a new Licencia.lic is on disk, clsLicencia's
                        ' cargar_licencia_instalada is called, before any later entries are
                        ' processed.
                        If e.FileName = "Licencia.lic" Then
                            Using miLicencia As New clsLicencia()
                                miLicencia.cargar_licencia_instalada()
                            End Using
                        End If
                    Next
                End Using
                respuesta = True
            End If
        Catch ex As Exception
            ' Any exception, such as a missing or unreadable archive or a failed extraction, stops
            ' processing at that entry and leaves earlier entries extracted. The user sees the
            ' message and the method returns False.
            MessageBoxes.Show("Error al interno al recuperar el sistema: " & ex.Message, "Error al recuperar", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return respuesta
    End Function

    ''' <summary>
    ''' Indica si el nombre de una entrada del respaldo se resuelve dentro de la carpeta indicada
    ''' </summary>
    Private Function RutaDentroDe(ByVal carpetaBase As String, ByVal nombreEntrada As String) As Boolean
        Try
            ' The base is made absolute and given exactly one trailing separator, so a sibling
            ' folder whose name merely starts with the same text cannot pass. Example: with base
            ' C:\App, the path C:\AppData\x would pass a plain prefix test against C:\App but
            ' fails against C:\App\.
            Dim baseCompleta As String = Path.GetFullPath(carpetaBase).TrimEnd(Path.DirectorySeparatorChar, Path.AltDirectorySeparatorChar) & Path.DirectorySeparatorChar
            ' Path.Combine returns the entry name unchanged when that name is rooted, and
            ' GetFullPath collapses . and .. segments, so the result is where the entry would
            ' really land. Example: base C:\App\ with entry ..\x.mdb gives C:\x.mdb, while entry
            ' data\x.mdb gives C:\App\data\x.mdb.
            Dim rutaCompleta As String = Path.GetFullPath(Path.Combine(baseCompleta, nombreEntrada))
            ' The comparison ignores case, as Windows does for paths. In the example above,
            ' C:\x.mdb does not start with C:\App\ and is rejected, while C:\App\data\x.mdb is
            ' accepted.
            Return rutaCompleta.StartsWith(baseCompleta, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            ' Names that GetFullPath cannot handle, such as ones containing invalid path
            ' characters, count as outside, so Cargar_respaldo skips those entries.
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Actualiza la base de datos a la versión especificada
    ''' </summary>
    ''' <param name="versionPrograma">Versión a actualizar</param>
    ''' <returns>Si ocurrió un error devuelve el mensaje</returns>
    Public Function ActualizarBaseDeDatos(ByVal versionPrograma As String) As String
        ' The unforced entry point: it runs only the blocks the stored version calls for, with no
        ' backup or compaction first.
        Return ActualizarBaseDeDatos(versionPrograma, False)
    End Function

    ''' <summary>
    ''' Actualiza la base de datos a la versión especificada
    ''' </summary>
    ''' <param name="versionPrograma">Versión a actualizar</param>
    ''' <param name="forzarActualizacion">Especifica si la actualización actualizara la versión reportada ignorando la lográda</param>
    ''' <returns>Si ocurrió un error devuelve el mensaje</returns>
    Public Function ActualizarBaseDeDatos(ByVal versionPrograma As String, ByVal forzarActualizacion As Boolean) As String
        'Revision de estructura de base de datos --------------------------------------------
        Dim respuesta As String
        ' A single connector serves the whole upgrade. Every statement goes through it in order,
        ' and its mensaje_de_error is read right after each call, so each check refers to the
        ' statement just run on this same instance. The Using spans all blocks and closes before
        ' the return.
        Using conector As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim versionBase As String = conector.ejecutar_escalar("SELECT conf_version FROM configuracion")
        ' Ordered record of progress. Item 0 is the version read from the database, and each block
        ' appends its own label only when it finished without an error. The last item is what gets
        ' written back to configuracion at the end.
        Dim versionesDisponibles As New List(Of String)
        ' Holds the error texts of the block being run. Each block clears it first, so a failure
        ' keeps only that block's label out of the record and never stops later blocks from
        ' running or being recorded.
        Dim error_txt As New List(Of String)
        versionesDisponibles.Add(versionBase) 'Guardamos la versión inicial
        ' The answer stays empty when the stored version is ahead of the program, and it is set
        ' again at the end of an upgrade run.
        respuesta = ""

        'Si esta en modo force ignoramos la versión del sistema
        'Si la versión del sistema es mayor a la de la base de datos
        If forzarActualizacion Then
            'Creamos una copia de seguridad
            Respaldar(Application.StartupPath & "\respaldos", "AutoRespaldoReparación_" & Now.ToString("ddMMMyyyy_hhmmss") & ".rsp")
            'Corregimos la base de datos
            Try
                ' The backup made just before this has its result ignored; its name carries day,
                ' month, year and a time with the 12-hour hh pattern, minutes and seconds. The
                ' compaction then passes the same path and password as both source and
                ' destination, while the connector above is open. If compaction fails, the failure
                ' is only logged and the forced upgrade continues.
                AccessDatabase.CompactDataBase(Application.StartupPath & "\FacturaD.mdb", "<DB_PASSWORD>", Application.StartupPath & "\FacturaD.mdb", "<DB_PASSWORD>", AccessDatabase.AccessDatabaseTypeEnum.dbVersion40)
            Catch ex As Exception
                MessageBoxes.Log("Error al compactar y reparar base de datos.", ex.Message)
            End Try
            ' Assigned rather than appended, so a forced run discards summary text left by earlier
            ' calls on this instance and starts the summary with this line. The version lines are
            ' appended after it at the end.
            VersionesActualizadas = "Base de datos compactada y reparada." & vbNewLine
        End If

        ' Blocks run when the stored version does not exceed the program's version, and always
        ' when the run is forced. If the stored version is greater, nothing runs, the stored
        ' version is not touched and the answer stays empty.
        If versionBase <= versionPrograma Or forzarActualizacion Then
            'Si la versión es menor o igual que la del sistema la actualizamos

            '-------------------------------------------------------------
            '   Versión 1.1 a 1.2.0.2
            '-------------------------------------------------------------
            If versionBase < ("1.1") Then
                'Actualización de la versión 1.1 a la 1.2.0.1
                'Eliminamos la columna estatus y la renombramos a usr_estatus
                conector.ejecutar_escalar("ALTER TABLE cat_usuarios ADD COLUMN usr_estatus YESNO;")
                ' Every statement in the blocks is followed by this same check. A non-empty error
                ' text from the connector is added to error_txt, and error_txt then decides at the
                ' end of the block whether the block's label is recorded.
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("UPDATE cat_usuarios SET usr_estatus = 1 WHERE estatus= 1;")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("ALTER TABLE cat_usuarios DROP COLUMN estatus;")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                ' This first block records the label 1.0 on success. The label written back at the
                ' end is the last one recorded, so any later block that succeeds replaces it as
                ' the stored version.
                If error_txt.Count = 0 Then
                    versionesDisponibles.Add("1.0")
                End If
            End If
            '-------------------------------------------------------------
            '   Versión 1.2.0.1 a 1.2.0.2
            '-------------------------------------------------------------
            If versionBase < ("1.2.0.2") Or forzarActualizacion Then
                ' The second block repeats the three usr_estatus statements and, unlike the first,
                ' also runs in forced mode. On a database where usr_estatus already exists and
                ' estatus is gone, these statements return errors, so the label 1.1 is recorded
                ' only where the columns are still in their old shape.
                error_txt.Clear() 'Nos aseguramos que la lista este limpia
                'Eliminamos la columna estatus y la renombramos a usr_estatus
                conector.ejecutar_escalar("ALTER TABLE cat_usuarios ADD COLUMN usr_estatus YESNO;")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("UPDATE cat_usuarios SET usr_estatus = 1 WHERE estatus= 1;")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("ALTER TABLE cat_usuarios DROP COLUMN estatus;")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                If error_txt.Count = 0 Then
                    versionesDisponibles.Add("1.1")
                End If
            End If
            '-------------------------------------------------------------
            '   Versión 1.2.0.2 a 1.2.0.3
            '-------------------------------------------------------------
            If versionBase <= ("1.2.0.3") Or forzarActualizacion Then
                error_txt.Clear() 'Nos aseguramos que la lista este limpia
                'Agregamos el modulo al articulo (Default 1 - Factura)
                conector.ejecutar_escalar("ALTER TABLE cat_productos ADD COLUMN prod_modulo INTEGER;")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                ' Every existing product is set to module 1 right after the column is added, so no
                ' row keeps a NULL module.
                conector.ejecutar_escalar("UPDATE cat_productos SET prod_modulo = 1")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                'Modificamos el tamaño del campo versión de configuración para guardar números mas grandes que 1.22
                conector.ejecutar_escalar("ALTER TABLE configuracion ALTER COLUMN conf_version TEXT(20);")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                ' cfdi_constructor gets a foreign key to top_cfd.cfdi_ID, so top_cfd must already
                ' exist when this runs, and every ctr_cfdiID stored later must point to an
                ' existing invoice.
                conector.ejecutar_escalar("CREATE TABLE cfdi_constructor(ctr_ID AUTOINCREMENT CONSTRAINT ind_ctr_ID PRIMARY KEY, ctr_cfdiID integer, ctr_numerocontrato text(250), ctr_numeroobra text(250), ctr_ubicacionobra text(250), ctr_obranombre memo, ctr_iniciocontrato date, ctr_terminocontrato date, ctr_inicioestimacion date, ctr_terminoestimacion date, ctr_fecha date, ctr_nombre1 text(250), ctr_puesto1 text(250), ctr_nombre2 text(250), ctr_puesto2 text(250), ctr_nombre3 text(250), ctr_puesto3 text(250), ctr_nombre4 text(250), ctr_puesto4 text(250), ctr_amortizacion money, ctr_totalobra money, CONSTRAINT fk_ctr_cfdiID FOREIGN KEY (ctr_cfdiID) REFERENCES top_cfd(cfdi_ID));")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                'Se agrega el producto OBRA000
                If conector.ejecutar_escalar("SELECT * FROM cat_productos where prod_codigo = 'OBRA000'").ToString = "" Then
                    ' The INSERT gives its values by position, so it depends on cat_productos
                    ' having exactly this column order and count when it runs. The SELECT above
                    ' guards it: an empty scalar, converted with ToString, is taken to mean there
                    ' is no OBRA000 row yet.
                    conector.ejecutar_escalar("INSERT INTO cat_productos VALUES(0,'OBRA000','',1,1,'',1,'',0,0,0,'',2, 0)")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If
                'Se agrega clasificación de factura de construcción
                If conector.ejecutar_escalar("SELECT * FROM cat_clasificacion where clas_descripcion = 'Contrato constructor'").ToString = "" Then
                    ' The two classifications get fixed IDs, 8 and 7, and each insert is skipped
                    ' when a row with that description already exists. Template updates in a later
                    ' block match these rows by their descriptions.
                    conector.ejecutar_escalar("INSERT INTO cat_clasificacion VALUES(8,'Contrato constructor',1,'','')")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If
                'Se agrega clasificación de factura de recibo de nómina
                If conector.ejecutar_escalar("SELECT * FROM cat_clasificacion where clas_descripcion = 'Recibo de nómina'").ToString = "" Then
                    conector.ejecutar_escalar("INSERT INTO cat_clasificacion VALUES(7,'Recibo de nómina',1,'','')")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If
                'Se agrega vendedor con valores default
                If conector.ejecutar_escalar("SELECT * FROM cat_vendedor") = "" Then
                    ' Each of these three defaults is added only when its table returns an empty
                    ' first value, which is taken to mean an empty table. The seeded rows all use
                    ' ID 1.
                    conector.ejecutar_escalar("INSERT INTO cat_vendedor VALUES(1,'VENDEDOR GENERAL', null, 1)")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If
                'Se agrega departamento con valores default
                If conector.ejecutar_escalar("SELECT * FROM cat_departamentos") = "" Then
                    conector.ejecutar_escalar("INSERT INTO cat_departamentos VALUES(1,'NO ESPECIFICADO', 1)")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If
                'Se agrega puesto con valores default
                If conector.ejecutar_escalar("SELECT * FROM cat_puestos") = "" Then
                    conector.ejecutar_escalar("INSERT INTO cat_puestos VALUES(1,'NO ESPECIFICADO', 1)")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                If error_txt.Count = 0 Then
                    versionesDisponibles.Add("1.2.0.3")
                End If
            End If
            '-------------------------------------------------------------
            '   Versión 1.2.0.3 a 1.2.0.4
            '-------------------------------------------------------------
            If versionBase <= ("1.2.0.4") Or forzarActualizacion Then
                error_txt.Clear() 'Nos aseguramos que la lista este limpia
                ' existe_campo_oleDB is given a column and a table. A missing key column is
                ' treated as a missing table, so CREATE TABLE runs only on databases that lack
                ' cfdi_gastos. The same guard pattern is used for most tables created later.
                If Not conector.existe_campo_oleDB("gto_cfdiID", "cfdi_gastos") Then
                    conector.ejecutar_escalar("CREATE TABLE cfdi_gastos(gto_ID AUTOINCREMENT CONSTRAINT ind_gto_ID PRIMARY KEY, gto_cfdiID integer NOT NULL, gto_descripcion text(255), gto_monto money, CONSTRAINT fk_got_cfdiID FOREIGN KEY(gto_cfdiID) REFERENCES top_cfd(cfdi_ID));")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                conector.ejecutar_escalar("ALTER TABLE cat_series ALTER COLUMN ser_serie text(25)")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                conector.ejecutar_escalar("ALTER TABLE cat_metodopago ALTER COLUMN met_descripcion text(250)")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                conector.ejecutar_escalar("ALTER TABLE cat_empresas ALTER COLUMN emp_telefono text(50)")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("ALTER TABLE cat_empresas ALTER COLUMN emp_sitioweb text(250)")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("ALTER TABLE cat_empresas ALTER COLUMN emp_noexterior text(50)")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("ALTER TABLE cat_empresas ALTER COLUMN emp_nointerior text(50)")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                conector.ejecutar_escalar("ALTER TABLE cfdi_constructor ADD COLUMN ctr_totalobra money")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("ALTER TABLE cat_imp_locales DROP COLUMN ctr_totalobra")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                ' Local taxes named exactly '5 al Millar' are moved to tax type 2, the ID that the
                ' next block labels 'Retención'.
                conector.ejecutar_escalar("UPDATE cat_imp_locales SET loc_tipoimpuestoID = 2 WHERE loc_nombre= '5 al Millar'")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                If error_txt.Count = 0 Then
                    versionesDisponibles.Add("1.2.0.4")
                End If
            End If
            '-------------------------------------------------------------
            '   Versión 1.2.0.4 a 1.2.0.5
            '-------------------------------------------------------------
            If versionBase <= ("1.2.0.5") Or forzarActualizacion Then
                error_txt.Clear() 'Nos aseguramos que la lista este limpia
                ' These ADD COLUMN statements have no existence guard. When a column already
                ' exists, the connector's error goes into error_txt like any other error.
                conector.ejecutar_escalar("ALTER TABLE cat_sucursales ADD COLUMN suc_eslogan text(255)")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("ALTER TABLE cat_sucursales ADD COLUMN suc_telefono text(255)")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("ALTER TABLE cat_sucursales ADD COLUMN suc_paginaweb text(255)")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("ALTER TABLE cat_sucursales ADD COLUMN suc_correo text(255)")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("ALTER TABLE cat_sucursales ADD COLUMN suc_rutalogo memo")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("ALTER TABLE top_cfd ADD COLUMN cfdi_sucursalID integer")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                ' Tax types 1 and 2 get their descriptions rewritten to the Spanish terms for
                ' transfer and withholding.
                conector.ejecutar_escalar("UPDATE cat_tipoimpuesto SET tip_descripcion= 'Traslado' WHERE tip_ID = 1")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("UPDATE cat_tipoimpuesto SET tip_descripcion= 'Retención' WHERE tip_ID = 2")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                ' Repeats the guarded creation of cfdi_gastos from the previous block, so a
                ' database that skipped that block still gets the table.
                If Not conector.existe_campo_oleDB("gto_cfdiID", "cfdi_gastos") Then
                    conector.ejecutar_escalar("CREATE TABLE cfdi_gastos(gto_ID AUTOINCREMENT CONSTRAINT ind_gto_ID PRIMARY KEY, gto_cfdiID integer NOT NULL, gto_descripcion text(255), gto_monto money, CONSTRAINT fk_got_cfdiID FOREIGN KEY(gto_cfdiID) REFERENCES top_cfd(cfdi_ID));")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                conector.ejecutar_escalar("ALTER TABLE top_conceptos ALTER COLUMN det_importeivaret double")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                If error_txt.Count = 0 Then
                    versionesDisponibles.Add("1.2.0.5")
                End If
            End If
            '-------------------------------------------------------------
            '   Versión 1.2.0.5 a 1.2.0.8
            '-------------------------------------------------------------
            If versionBase <= ("1.2.0.8") Or forzarActualizacion Then
                error_txt.Clear() 'Nos aseguramos que la lista este limpia
                ' From this block on, most schema changes are guarded by existe_campo_oleDB, so
                ' reruns skip what already exists instead of adding errors.
                If Not conector.existe_campo_oleDB("emp_rfc", "cat_empresas") Then
                    conector.ejecutar_escalar("ALTER TABLE cat_empresas ADD COLUMN emp_rfc text(13)")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                If Not conector.existe_campo_oleDB("emp_usuario", "cat_empresas") Then
                    conector.ejecutar_escalar("ALTER TABLE cat_empresas ADD COLUMN emp_usuario MEMO")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                Else
                    ' When the column already exists it is converted to MEMO instead, so both
                    ' paths end with a MEMO column.
                    conector.ejecutar_escalar("ALTER TABLE cat_empresas ALTER COLUMN emp_usuario MEMO")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                If Not conector.existe_campo_oleDB("emp_contrasena", "cat_empresas") Then
                    conector.ejecutar_escalar("ALTER TABLE cat_empresas ADD COLUMN emp_contrasena MEMO")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                Else
                    conector.ejecutar_escalar("ALTER TABLE cat_empresas ALTER COLUMN emp_contrasena MEMO")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                'Actualizamos las plantillas de facturación
                If conector.ejecutar_escalar("SELECT clas_plantilla FROM cat_clasificacion WHERE clas_ID = 1") = "" Then
                    conector.ejecutar_escalar("UPDATE cat_clasificacion SET clas_plantilla= 'rptVisor.rpt' WHERE clas_descripcion = 'Factura'")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                    conector.ejecutar_escalar("UPDATE cat_clasificacion SET clas_plantilla= 'rptVisor.rpt' WHERE clas_descripcion = 'Nota de crédito'")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                    conector.ejecutar_escalar("UPDATE cat_clasificacion SET clas_plantilla= 'rptVisor.rpt' WHERE clas_descripcion = 'Nota de débito'")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                    conector.ejecutar_escalar("UPDATE cat_clasificacion SET clas_plantilla= 'rptVisor.rpt' WHERE clas_descripcion = 'Recibo de honorarios'")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                    conector.ejecutar_escalar("UPDATE cat_clasificacion SET clas_plantilla= 'rptVisor.rpt' WHERE clas_descripcion = 'Recibo de arrendamiento'")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                    conector.ejecutar_escalar("UPDATE cat_clasificacion SET clas_plantilla= 'rptCartaPorte.rpt' WHERE clas_descripcion = 'Carta porte'")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                    conector.ejecutar_escalar("UPDATE cat_clasificacion SET clas_plantilla= 'rptNomina.rpt' WHERE clas_descripcion = 'Recibo de nómina'")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                    conector.ejecutar_escalar("UPDATE cat_clasificacion SET clas_plantilla= 'rptConstructor.rpt' WHERE clas_descripcion = 'Contrato constructor'")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                ' Jet counts fields a table has held, dropped ones included, against its 255-field
                ' limit until the file is compacted. When the ADD fails with the Spanish message
                ' for too many fields, the database is compacted. The column is not retried here,
                ' and this block's label stays unrecorded because the error is already in
                ' error_txt.
                If Not conector.existe_campo_oleDB("emp_manifiestoFirmado", "cat_empresas") Then
                    conector.ejecutar_escalar("ALTER TABLE cat_empresas ADD COLUMN emp_manifiestoFirmado yesno")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                    If conector.mensaje_de_error = "Demasiados campos definidos" Then
                        AccessDatabase.CompactDataBase(Application.StartupPath & "\FacturaD.mdb", "<DB_PASSWORD>", Application.StartupPath & "\FacturaD.mdb", "<DB_PASSWORD>", AccessDatabase.AccessDatabaseTypeEnum.dbVersion40)
                    End If
                End If

                If error_txt.Count = 0 Then
                    versionesDisponibles.Add("1.2.0.8")
                End If
            End If
            '-------------------------------------------------------------
            '   Versión 1.2.0.8 a 1.2.0.9
            '-------------------------------------------------------------
            If versionBase <= ("1.2.0.9") Or forzarActualizacion Then
                error_txt.Clear() 'Nos aseguramos que la lista este limpia

                ' Repeats the check from the previous block. This gives a second attempt after the
                ' compaction done there when the first ADD hit the field limit.
                If Not conector.existe_campo_oleDB("emp_manifiestoFirmado", "cat_empresas") Then
                    conector.ejecutar_escalar("ALTER TABLE cat_empresas ADD COLUMN emp_manifiestoFirmado yesno")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                    If conector.mensaje_de_error = "Demasiados campos definidos" Then
                        AccessDatabase.CompactDataBase(Application.StartupPath & "\FacturaD.mdb", "<DB_PASSWORD>", Application.StartupPath & "\FacturaD.mdb", "<DB_PASSWORD>", AccessDatabase.AccessDatabaseTypeEnum.dbVersion40)
                    End If
                End If

                If error_txt.Count = 0 Then
                    versionesDisponibles.Add("1.2.0.9")
                End If
            End If
            '-------------------------------------------------------------
            '   Versión 1.2.0.9 a 1.2.1.0
            '-------------------------------------------------------------
            If versionBase <= ("1.2.1.0") Or forzarActualizacion Then
                error_txt.Clear() 'Nos aseguramos que la lista este limpia
                ' resultado_script first holds SQL text and is later reused to hold query results
                ' as text.
                Dim resultado_script As String = ""
                If Not conector.existe_campo_oleDB("ctr_anticipo", "cfdi_constructor") Then
                    resultado_script = "ALTER TABLE cfdi_constructor ADD COLUMN ctr_anticipo money"
                    conector.ejecutar_escalar(resultado_script)
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                If Not conector.existe_campo_oleDB("prod_codigoproveedor", "cat_productos") Then
                    resultado_script = "ALTER TABLE cat_productos ADD COLUMN prod_codigoproveedor text(100)"
                    conector.ejecutar_escalar(resultado_script)
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                If Not conector.existe_campo_oleDB("dest_ID", "cat_destinatarios") Then
                    ' cat_destinatarios is created without foreign keys, so the database does not
                    ' check its dest_empresaID values.
                    conector.ejecutar_escalar("CREATE TABLE cat_destinatarios(dest_ID AUTOINCREMENT CONSTRAINT ind_dest_ID PRIMARY KEY, dest_empresaID integer, dest_rfC text(13), dest_razonsocial text(255), dest_direccion memo, dest_telefono text(25), dest_correo text(75),dest_bloqueado YESNO);")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                ' rel_cli_emp links clients to companies through foreign keys to cat_empresas and
                ' cat_clientes. It is rebuilt below from the invoice history.
                If Not conector.existe_campo_oleDB("rce_ID", "rel_cli_emp") Then
                    conector.ejecutar_escalar("CREATE TABLE rel_cli_emp(rce_ID AUTOINCREMENT CONSTRAINT ind_rce_ID PRIMARY KEY, rce_empresaID integer, rce_clienteID integer, rce_tipoclienteID integer, rce_descripcion text(255), rce_bloqueado YESNO, CONSTRAINT fk_rce_empresaID FOREIGN KEY(rce_empresaID) REFERENCES cat_empresas (emp_ID),CONSTRAINT fk_rce_clienteID FOREIGN KEY(rce_clienteID) REFERENCES cat_clientes (cli_ID));")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                'Actualizamos las relaciones de clientes con empresas
                'Obtenemos la información
                resultado_script = conector.ejecutar_escalar("SELECT COUNT(cli_ID) FROM cat_clientes")
                ' The relation table is rebuilt only when both counts come back numeric and fewer
                ' distinct clients appear in it than exist in cat_clientes. Example: 10 clients,
                ' of which 7 appear in rel_cli_emp, gives 7 < 10, so every row is deleted and
                ' rebuilt; 10 of 10 leaves the table as it is.
                If IsNumeric(resultado_script) Then
                    Dim num_clientes As Integer = CInt(resultado_script)
                    ' Jet SQL has no COUNT(DISTINCT ...), so the distinct client IDs are selected
                    ' in a subquery and then counted outside it.
                    resultado_script = conector.ejecutar_escalar("SELECT COUNT(rce_clienteID) FROM (SELECT DISTINCT rce_clienteID  FROM rel_cli_emp)")
                    If IsNumeric(resultado_script) Then
                        If CInt(resultado_script) < num_clientes Then
                            ' Every row is deleted first, so the four INSERTs below start from an
                            ' empty table. Their NOT EXISTS tests then only guard against pairs
                            ' produced by an earlier INSERT in this same sequence.
                            conector.ejecutar_escalar("DELETE FROM rel_cli_emp")
                            If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                            'Estructuramos la nueva relación con las empresas
                            conector.ejecutar_escalar("INSERT INTO rel_cli_emp SELECT emp_ID AS rce_empresaID, 1 as rce_clienteID, 1 as rce_tipoclienteID, '' as rce_descripcion, 0 as rce_bloqueado FROM cat_empresas")
                            If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                            ' Second pass: clients with no invoice at all are tied to company 1.
                            ' They get type 2 when an employee row points to them and type 1
                            ' otherwise, and pairs already present are skipped.
                            conector.ejecutar_escalar("INSERT INTO rel_cli_emp SELECT 1 AS rce_empresaID, c.cli_ID AS rce_clienteID, " &
                            "IIF(e.empl_clienteID IS NULL , 1, 2 ) AS rce_tipoclienteID, " &
                            "    '' AS rce_descripcion, " &
                            "0 AS rce_bloqueado " &
                            "FROM " &
                            "(cat_clientes c LEFT OUTER JOIN top_cfd t ON c.cli_ID = t.cfdi_clienteID) LEFT OUTER JOIN cat_empleados e ON c.cli_ID = e.empl_clienteID " &
                            "WHERE t.cfdi_clienteID IS NULL AND NOT EXISTS(SELECT rce_clienteID FROM rel_cli_emp WHERE rce_empresaID = 1 AND " &
                            "rce_clienteID = c.cli_ID)")
                            If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                            ' Third pass: each client is tied, as type 1, to every company that
                            ' issued it an invoice whose XML lacks the payroll marker
                            ' '<nomina:Nomina Version='. DISTINCT collapses several invoices for
                            ' the same pair into one row.
                            conector.ejecutar_escalar("INSERT INTO rel_cli_emp SELECT DISTINCT e.emp_ID AS rce_empresaID, c.cli_ID AS rce_clienteID, " &
                            vbTab & "1 AS rce_tipoclienteID," &
                            "'' AS rce_descripcion, " &
                            "0 AS rce_bloqueado " &
                            "FROM cat_clientes c, cat_empresas e, top_cfd  t " &
                            "WHERE " &
                            "t.cfdi_clienteID = c.cli_ID AND " &
                            "t.cfdi_empresaID = e.emp_ID AND " &
                            vbTab & "NOT EXISTS (SELECT rce_clienteID FROM rel_cli_emp WHERE rce_empresaID = e.emp_ID AND rce_clienteID = c.cli_ID) AND " &
                            vbTab & "t.cfdi_archivoxml not LIKE '%<nomina:Nomina Version=%'")
                            If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                            ' Fourth pass: clients that are also employees and have payroll
                            ' invoices get type 2. This happens only when the client appears in no
                            ' relation at all yet, so a client already linked as type 1 by the
                            ' third pass is not linked again here.
                            conector.ejecutar_escalar("INSERT INTO rel_cli_emp SELECT DISTINCT e.emp_ID AS rce_empresaID, c.cli_ID AS rce_clienteID, " &
                            vbTab & "2 AS rce_tipoclienteID, " &
                            "'' AS rce_descripcion, " &
                            "0 AS rce_bloqueado " &
                            "FROM cat_clientes c, cat_empresas e, top_cfd  t, cat_empleados em " &
                            "WHERE " &
                            "t.cfdi_clienteID = c.cli_ID AND " &
                            "t.cfdi_empresaID = e.emp_ID AND " &
                            "em.empl_clienteID = c.cli_ID AND " &
                            vbTab & "c.cli_ID not in (SELECT DISTINCT rce_clienteID FROM rel_cli_emp) AND " &
                            vbTab & "NOT EXISTS (SELECT rce_clienteID FROM rel_cli_emp WHERE rce_empresaID = e.emp_ID AND rce_clienteID = c.cli_ID) AND " &
                            vbTab & "t.cfdi_archivoxml LIKE '%<nomina:Nomina Version=%'")
                            If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                        End If
                    End If
                End If


                'Revisamos los proveedores
                resultado_script = conector.ejecutar_escalar("SELECT COUNT(*) FROM cat_proveedores")
                ' An empty result (the count failed, as happens when the table is missing) or a
                ' count of 0 or 1 leads to dropping and recreating cat_proveedores with the full
                ' layout, and any single existing row goes with the old table. The DROP's error is
                ' not recorded, so a missing table does not count against this block. Larger
                ' tables only gain prv_correo when it is absent.
                If resultado_script = "" Or resultado_script = "0" Or resultado_script = "1" Then
                    conector.ejecutar_escalar("DROP TABLE cat_proveedores")
                    resultado_script = "CREATE TABLE cat_proveedores(prv_ID AUTOINCREMENT CONSTRAINT ind_prv_ID PRIMARY KEY, prv_codigo text(6), prv_empresaID integer, prv_rfc text(13), prv_nombre text(250), prv_calle text(150), prv_noExt text(25), prv_noInt text(25), prv_referencia text(50), prv_colonia text(65), prv_localidad text(50), prv_municipio text(55), prv_estado text(50), prv_pais text(25), prv_CP text(5), prv_telefono text(25), prv_fax text (20), prv_correo text(50), prv_contacto text(100), prv_condicionID integer, prv_bloqueado YESNO, FOREIGN KEY (prv_empresaID) REFERENCES cat_empresas(emp_ID), FOREIGN KEY (prv_condicionID) REFERENCES cat_condicionespago(cond_ID) );"
                    conector.ejecutar_escalar(resultado_script)
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                Else
                    If Not conector.existe_campo_oleDB("prv_correo", "cat_proveedores") Then
                        conector.ejecutar_escalar("ALTER TABLE cat_proveedores ADD COLUMN prv_correo text(50)")
                        If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                    End If
                End If

                'Verificamos si existe un proveedor general
                resultado_script = conector.ejecutar_escalar("SELECT COUNT(prv_ID) FROM cat_proveedores WHERE prv_rfc = 'XAXX010101000'")
                ' The general provider with the generic RFC is added only when the count is
                ' exactly 0; an empty result from a failed query adds nothing. The provider is
                ' assigned to company 1 and payment condition 1.
                If resultado_script = "0" Then
                    conector.ejecutar_escalar("INSERT INTO cat_proveedores (prv_rfc, prv_nombre, prv_empresaID, prv_condicionID) VALUES ('XAXX010101000','PROVEEDOR GENERAL', 1, 1);")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                ' top_entradas has foreign keys to providers, users, conditions, payment methods,
                ' voucher types, classifications, banks and currencies, so those tables must
                ' already exist. The detail and tax tables created next refer to top_entradas in
                ' turn, which fixes the order of these three CREATEs.
                If Not conector.existe_campo_oleDB("ent_ID", "top_entradas") Then
                    conector.ejecutar_escalar("CREATE TABLE top_entradas(ent_ID AUTOINCREMENT CONSTRAINT ind_ent_ID PRIMARY KEY, ent_version double, ent_empresaID integer, ent_serie text(25), ent_folio text(20), ent_fecha text(19), ent_proveedorID integer, ent_usuarioID integer, ent_formadepago text(50), ent_condicionID integer, ent_metodopagoID integer, ent_tipocomprobanteID integer, ent_clasificacionID integer, ent_bancoID integer, ent_numCtaPago text(50), ent_subtotal money, ent_descuento money, ent_motivodescuento memo, ent_total money, ent_estatus yesno, ent_observacion memo, ent_tipocambio double, ent_monedaID int, ent_archivoxml memo, ent_uuid text(50), ent_importeisr double, ent_arhcivopago memo, ent_fechacancelacion text(19), ent_recepcion text(19), ent_pedido text(15), ent_vencimiento text(19), FOREIGN KEY (ent_empresaID) REFERENCES cat_empresas(emp_ID), FOREIGN KEY (ent_proveedorID) REFERENCES cat_proveedores(prv_ID), FOREIGN KEY (ent_usuarioID) REFERENCES cat_usuarios(usr_ID), FOREIGN KEY (ent_condicionID) REFERENCES cat_condicionespago(cond_ID), FOREIGN KEY (ent_metodopagoID) REFERENCES cat_metodopago(met_ID), FOREIGN KEY (ent_tipocomprobanteID) REFERENCES cat_tipocomprobante(tpc_ID), FOREIGN KEY (ent_clasificacionID) REFERENCES cat_clasificacion(clas_ID), FOREIGN KEY (ent_bancoID) REFERENCES cat_bancos(ban_ID), FOREIGN KEY (ent_monedaID) REFERENCES cat_monedas(mon_ID), FOREIGN KEY (ent_clasificacionID) REFERENCES cat_clasificacion(clas_ID) );")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                If Not conector.existe_campo_oleDB("end_ID", "top_entradasdet") Then
                    conector.ejecutar_escalar("CREATE TABLE top_entradasdet (end_ID AUTOINCREMENT CONSTRAINT ind_end_ID PRIMARY KEY, end_provisionID integer, end_productoID integer, end_cantidad double, end_valorunitario money, end_importe money, end_costo money, CONSTRAINT fk_end_provisionID FOREIGN KEY(end_provisionID) REFERENCES top_entradas (ent_ID));")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                If Not conector.existe_campo_oleDB("rip_ID", "rel_impuesto_prov") Then
                    conector.ejecutar_escalar("CREATE TABLE rel_impuesto_prov(rip_ID AUTOINCREMENT CONSTRAINT ind_rip_ID PRIMARY KEY, rip_impuestoID integer, rip_provisionID integer, rip_tasa double, rip_importe money, CONSTRAINT fk_rip_provisionID FOREIGN KEY(rip_provisionID) REFERENCES top_entradas (ent_ID));")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                If Not conector.existe_campo_oleDB("val_ID", "top_validaciones") Then
                    conector.ejecutar_escalar("CREATE TABLE top_validaciones(val_ID AUTOINCREMENT CONSTRAINT ind_val_ID PRIMARY KEY, val_empresaID integer, val_rfcemisor text(13), val_serie text(25), val_folio text(20), val_uuid text(50), val_fechaemision text(19), val_fechavalidacion text(19), val_respuestaxml memo, val_valida yesno, val_rutaxml memo, FOREIGN KEY (val_empresaID) REFERENCES cat_empresas(emp_ID) );")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If


                'Tabla de series
                If Not conector.existe_campo_oleDB("ser_tipo", "cat_series") Then
                    conector.ejecutar_escalar("ALTER TABLE cat_series ADD COLUMN ser_tipo integer;")
                    ' This single-line If...Else sets ser_tipo to 0 on every series only when the
                    ' ADD succeeded, so existing series do not keep a NULL type.
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error) Else conector.ejecutar_escalar("UPDATE cat_series SET ser_tipo = 0;")
                End If

                'Tabla de vinculación de percepciones y deducciones por empresas
                If Not conector.existe_campo_oleDB("rep_ID", "rel_empresa_percepciones") Then
                    ' Both company relation tables share one shape: company, code, key,
                    ' description and an active flag. The population further down fills them.
                    conector.ejecutar_escalar("CREATE TABLE rel_empresa_percepciones (rep_ID AUTOINCREMENT CONSTRAINT ind_rep_ID PRIMARY KEY, rep_empresaID integer, rep_codigo text(3), rep_clave text(15), rep_descripcion memo, rep_estatus yesno, FOREIGN KEY (rep_empresaID) REFERENCES cat_empresas(emp_ID));")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If
                If Not conector.existe_campo_oleDB("red_ID", "rel_empresa_deducciones") Then
                    conector.ejecutar_escalar("CREATE TABLE rel_empresa_deducciones (red_ID AUTOINCREMENT CONSTRAINT ind_red_ID PRIMARY KEY, red_empresaID integer, red_codigo text(3), red_clave text(15), red_descripcion memo, red_estatus yesno, FOREIGN KEY (red_empresaID) REFERENCES cat_empresas(emp_ID));")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If

                ' Guarded by a user setting, so the XML scan below runs until the setting is saved
                ' as True. The flag is set only when the perceptions relation table was found
                ' empty, even if some of the inserts below failed.
                If My.Settings.PercepcionesDeduccionesActualizadas = False Then
                    'Buscamos los registros que no han sido cargados
                    If conector.ejecutar_escalar("SELECT COUNT(rep_ID) FROM rel_empresa_percepciones") = "0" Then
                        Dim contenidoXML As String = ""
                        Dim list_percepciones As New List(Of String)
                        Dim list_deducciones As New List(Of String)
                        Dim datos_nomina As New DataTable
                        ' Payroll invoices are picked by the same '<nomina:Nomina Version=' text
                        ' test used in the client relations, and the XML of each one is parsed
                        ' with clsLeerXML.
                        datos_nomina = conector.consultar_tabla("SELECT cfdi_ID, cfdi_archivoxml, cfdi_empresaID FROM top_cfd WHERE cfdi_archivoxml like '%<nomina:Nomina Version=%'")
                        If Not datos_nomina Is Nothing Then
                            'Obtenemos las percepciones y deducciones usadas por cada una de las empresas registradas
                            For Each dtRow As DataRow In datos_nomina.Rows
                                contenidoXML = dtRow.Item("cfdi_archivoxml").ToString
                                Using leerXML As New clsLeerXML
                                    ' LeerXML turns the XML into a DataSet. Only its Percepcion
                                    ' and Deduccion tables are read, and their TipoPercepcion and
                                    ' TipoDeduccion values are collected without duplicates across
                                    ' all invoices and companies.
                                    Dim dsDatos_XML As DataSet = leerXML.LeerXML(contenidoXML)
                                    If dsDatos_XML.Tables.Contains("Percepcion") Then
                                        For Each rowPer As DataRow In dsDatos_XML.Tables("Percepcion").Rows
                                            If Not list_percepciones.Contains(rowPer.Item("TipoPercepcion").ToString) Then
                                                list_percepciones.Add(rowPer.Item("TipoPercepcion").ToString)
                                            End If
                                        Next
                                    End If
                                    If dsDatos_XML.Tables.Contains("Deduccion") Then
                                        For Each rowDed As DataRow In dsDatos_XML.Tables("Deduccion").Rows
                                            If Not list_deducciones.Contains(rowDed.Item("TipoDeduccion").ToString) Then
                                                list_deducciones.Add(rowDed.Item("TipoDeduccion").ToString)
                                            End If
                                        Next
                                    End If
                                End Using
                            Next

                            'Revisamos las percepciones usadas y verificamos que hayan sido relacionadas con la empresa
                            '-------------------------------------------------------
                            ' Percepciones y deducciones extraídas desde los XML
                            '-------------------------------------------------------
                            If list_percepciones.Count > 0 Or list_deducciones.Count > 0 Then
                                ' For each code used in any payroll XML, every company that lacks
                                ' that code gets a row copied from the catalog entry with the same
                                ' code, marked active. A code with no catalog entry inserts
                                ' nothing. The code is placed in the SQL text with single quotes
                                ' doubled, so a value such as O'X becomes 'O''X'. Errors from
                                ' these inserts are not added to error_txt.
                                For Each percepcion As String In list_percepciones
                                    conector.ejecutar_escalar("INSERT INTO rel_empresa_percepciones (rep_empresaID, rep_codigo, rep_clave, rep_descripcion, rep_estatus) " &
                                    " SELECT emp_ID AS rep_empresaID, per_codigo AS rep_codigo , per_codigo AS rep_clave,per_descripcion  AS rep_descripcion, true AS rep_estatus" &
                                    " FROM cat_empresas AS E, cat_percepciones AS P" &
                                    " where E.emp_ID NOT IN " &
                                    " (SELECT rep_empresaID  FROM rel_empresa_percepciones AS REP WHERE REP.rep_empresaID = E.emp_ID AND REP.rep_codigo = '" & percepcion.Replace("'", "''") & "') " &
                                    " AND per_codigo = '" & percepcion.Replace("'", "''") & "';")
                                Next

                                'Revisamos las deducciones usadas y verificamos que hayan sido relacionadas con la empresa
                                For Each deduccion As String In list_deducciones
                                    ' Deductions get the same per-code insertion, from
                                    ' cat_deducciones into rel_empresa_deducciones.
                                    conector.ejecutar_escalar("INSERT INTO rel_empresa_deducciones (red_empresaID, red_codigo, red_clave, red_descripcion, red_estatus) " &
                                    " SELECT emp_ID AS red_empresaID, ded_codigo AS red_codigo , ded_codigo AS red_clave,ded_descripcion   AS red_descripcion, true AS red_estatus" &
                                    " FROM cat_empresas AS E, cat_deducciones AS D" &
                                    " where E.emp_ID NOT IN  " &
                                    " (SELECT red_empresaID  FROM rel_empresa_deducciones AS DED WHERE DED.red_empresaID = E.emp_ID AND DED.red_codigo = '" & deduccion.Replace("'", "''") & "') " &
                                    " AND ded_codigo = '" & deduccion.Replace("'", "''") & "';")
                                Next
                            Else
                                '-------------------------------------------------------
                                ' Poblado masivo
                                '-------------------------------------------------------
                                'Reglas utilizadas
                                ' 42 registro por empresa
                                ' ID codigo de percepción o deducción +  (42 * ( empresa ID ))
                                If conector.ejecutar_escalar("SELECT COUNT(rep_ID) FROM rel_empresa_percepciones;") = "0" Then
                                    ' With no payroll XML to go by, every catalog row is copied to
                                    ' every company through a cross join. The explicit ID gives
                                    ' each company its own block of 42: rep_ID = per_ID + 42 ×
                                    ' (emp_ID − 1). Example: per_ID 5 for company 3 gives 5 + 42 ×
                                    ' 2 = 89, while company 1 keeps the catalog IDs unchanged.
                                    ' rep_clave and rep_codigo both receive per_codigo.
                                    Dim consultaPercepciones As String = "INSERT INTO rel_empresa_percepciones " &
                                    "SELECT (p.per_ID+(42*(e.emp_ID - 1))) AS rep_ID,e.emp_ID  AS rep_empresaID,p.per_codigo AS rep_clave, p.per_codigo AS rep_codigo, p.per_descripcion AS rep_descripcion, p.per_estatus AS rep_estatus " &
                                    "FROM cat_percepciones  p, cat_empresas e"
                                    conector.ejecutar_escalar(consultaPercepciones)
                                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                                End If
                                If conector.ejecutar_escalar("SELECT COUNT(red_ID) FROM rel_empresa_deducciones;") = "0" Then
                                    ' Deductions use the same formula with ded_ID. For example,
                                    ' ded_ID 10 for company 2 gives 10 + 42 = 52.
                                    Dim consultaDeducciones As String = "INSERT INTO rel_empresa_deducciones " &
                                    "SELECT (p.ded_ID+(42*(e.emp_ID - 1))) AS red_ID,e.emp_ID  AS red_empresaID,p.ded_codigo AS red_clave, p.ded_codigo AS red_codigo, p.ded_descripcion AS red_descripcion, p.ded_estatus AS red_estatus " &
                                    "FROM cat_deducciones  p, cat_empresas e"
                                    conector.ejecutar_escalar(consultaDeducciones)
                                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                                End If
                            End If
                        End If
                        ' The flag is set before saving, and a failed Save is ignored. In that
                        ' case the flag holds only for the current session; the next session
                        ' repeats the check, and a table that is no longer empty then skips the
                        ' population.
                        My.Settings.PercepcionesDeduccionesActualizadas = True
                        Try
                            My.Settings.Save()
                        Catch ex As Exception
                            'Ignoramos problema de guardado
                        End Try
                    End If
                End If
                If error_txt.Count = 0 Then
                    versionesDisponibles.Add("1.2.1.0")
                End If
            End If
            '-------------------------------------------------------------
            '   Versión 1.2.1.0 a 1.2.1.4
            '-------------------------------------------------------------
            If versionBase <= ("1.2.1.4") Or forzarActualizacion Then
                error_txt.Clear() 'Nos aseguramos que la lista este limpia
                'Revisamos la tabla de certificados
                If conector.ejecutar_escalar("SELECT szColumn FROM MSysRelationships WHERE szObject = 'cat_certificados'") = "cer_ID" Then
                    'Liberamos las llaves para eliminar la tabla de clientes
                    conector.ejecutar_escalar("DROP TABLE cat_certificados")
                End If
                'Agregamos la tabla de certificados
                If Not conector.existe_campo_oleDB("cer_ID", "cat_certificados") Then
                    ' Certificates, keys and key passwords are kept in memo columns, one row per
                    ' company, rather than as file paths.
                    conector.ejecutar_escalar("CREATE TABLE cat_certificados(cer_ID AUTOINCREMENT CONSTRAINT ind_cer_ID PRIMARY KEY, cer_empresaID integer, cer_base64certificado memo, cer_base64llaveprivada memo, cer_clavellave memo, FOREIGN KEY (cer_empresaID) REFERENCES cat_empresas(emp_ID));")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If
                ' Only companies with no row in cat_certificados are read, so each run migrates
                ' companies not yet migrated and leaves existing rows untouched.
                Dim dtFilasEmpresas As DataTable = conector.consultar_tabla("SELECT e.emp_ID as id, e.emp_archivocertificado AS cert, e.emp_archivollave AS llave, e.emp_clavellave AS clave FROM cat_empresas e LEFT JOIN cat_certificados c ON e.emp_ID = c.cer_empresaID WHERE c.cer_empresaID IS NULL")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                If Not dtFilasEmpresas Is Nothing Then
                    Dim base64Cer As String = ""
                    Dim base64Key As String = ""
                    Dim claveKey As String = ""
                    For Each empresaRow As DataRow In dtFilasEmpresas.Rows
                        'Obtenemos la clave del certificado
                        claveKey = empresaRow.Item("clave").ToString
                        ' Both Base64 values are reset for each company, so a file read for the
                        ' previous row is not reused when this company's file is missing.
                        base64Cer = ""
                        base64Key = ""
                        'Buscamos y obtenemos los archivos
                        If System.IO.File.Exists(empresaRow.Item("cert").ToString) Then
                            ' The file is read whole and Base64-encoded. A path that no longer
                            ' exists leaves the value empty, and the company is then skipped.
                            base64Cer = Convert.ToBase64String(System.IO.File.ReadAllBytes(empresaRow.Item("cert").ToString))
                        End If
                        If System.IO.File.Exists(empresaRow.Item("llave").ToString) Then
                            base64Key = Convert.ToBase64String(System.IO.File.ReadAllBytes(empresaRow.Item("llave").ToString))
                        End If
                        ' A certificate row is written only when both the certificate and the key
                        ' file were read; the key password is stored as well, even when it is
                        ' empty. All three values go through Proc_Encriptado before the INSERT,
                        ' and the INSERT's errors are not collected.
                        If Not base64Cer = "" And Not base64Key = "" Then
                            'Encriptamos
                            Dim miLicencia As New clsLicenciaRV
                            base64Cer = miLicencia.Proc_Encriptado(base64Cer, "<ENCRYPTION_KEY>")
                            base64Key = miLicencia.Proc_Encriptado(base64Key, "<ENCRYPTION_KEY>")
                            claveKey = miLicencia.Proc_Encriptado(claveKey, "<ENCRYPTION_KEY>")

                            conector.ejecutar_escalar("INSERT INTO cat_certificados (cer_empresaID, cer_base64certificado, cer_base64llaveprivada, cer_clavellave) VALUES (" & empresaRow.Item("id").ToString & ", '" & base64Cer & "','" & base64Key & "','" & claveKey & "')")
                        End If
                    Next
                End If

                'Agregamos los campos met_clave text(2) y met_sat yesno
                If Not conector.existe_campo_oleDB("met_clave", "cat_metodopago") Then
                    conector.ejecutar_escalar("ALTER TABLE cat_metodopago ADD COLUMN met_clave text(2)")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If
                If Not conector.existe_campo_oleDB("met_sat", "cat_metodopago") Then
                    conector.ejecutar_escalar("ALTER TABLE cat_metodopago ADD COLUMN met_sat yesno")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                End If
                'Revisamos la tabla de métodos de pago y si no existe creamos
                If conector.ejecutar_escalar("SELECT COUNT(met_ID) FROM cat_metodopago WHERE met_sat = true") = "0" Then
                    conector.ejecutar_escalar("INSERT INTO cat_metodopago(met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '01', True, 'Efectivo',false);")
                    conector.ejecutar_escalar("INSERT INTO cat_metodopago(met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '02', True, 'Cheque nominativo',true);")
                    conector.ejecutar_escalar("INSERT INTO cat_metodopago(met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '03', True, 'Transferencia electrónica de fondos',true);")
                    conector.ejecutar_escalar("INSERT INTO cat_metodopago(met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '04', True, 'Tarjeta de Crédito',true);")
                    conector.ejecutar_escalar("INSERT INTO cat_metodopago(met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '05', True, 'Monedero Electrónico',true);")
                    conector.ejecutar_escalar("INSERT INTO cat_metodopago(met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '06', True, 'Dinero electrónico',true);")
                    conector.ejecutar_escalar("INSERT INTO cat_metodopago(met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '08', True, 'Vales de despensa',true);")
                    conector.ejecutar_escalar("INSERT INTO cat_metodopago(met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '28', True, 'Tarjeta de Débito',true);")
                    conector.ejecutar_escalar("INSERT INTO cat_metodopago(met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '29', True, 'Tarjeta de Servicio',true);")
                    conector.ejecutar_escalar("INSERT INTO cat_metodopago(met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, '99', True, 'Otros',false);")
                    conector.ejecutar_escalar("INSERT INTO cat_metodopago(met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, 'NA', True, 'NA',false);")
                    'Actualizamos los clientes con valor NULO en la forma de pago a efectivo
                    conector.ejecutar_escalar("UPDATE cat_clientes c, cat_metodopago m SET c.cli_metodopagoID = m.met_ID WHERE c.cli_metodopagoID IS NULL AND m.met_descripcion = 'Efectivo' AND m.met_sat = true")
                    If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                Else
                    'Control de versiones BETA
                    If conector.ejecutar_escalar("SELECT COUNT(met_ID) FROM cat_metodopago WHERE met_clave = 'NA' and met_sat = true ") = "0" Then
                        conector.ejecutar_escalar("INSERT INTO cat_metodopago(met_estatus, met_clave, met_sat, met_descripcion,met_numoblig) VALUES(True, 'NA', True, 'NA',false);")
                    End If
                End If
                'Actualizamos los estatus de los empleados
                conector.ejecutar_escalar("UPDATE cat_empleados SET empl_bloqueado = False")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                conector.ejecutar_escalar("ALTER TABLE cfdi_cartaporte ALTER COLUMN ctp_telefono text(25)")
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                If error_txt.Count = 0 Then
                    versionesDisponibles.Add("1.2.1.4")
                End If
            End If
            '-------------------------------------------------------------
            '   Versión 1.2.1.4 a 1.3.1.1
            '-------------------------------------------------------------
            If versionBase <= ("1.3.1.1") Or forzarActualizacion Then
                error_txt.Clear() 'Nos aseguramos que la lista este limpia

                ' From here on, statements are sent in groups through ejecuta_transaccion, with
                ' one error check after each group, so errors are recorded per group rather than
                ' per statement.
                Dim listaScript As New ArrayList
                listaScript.Add("ALTER TABLE cat_empleados ALTER COLUMN  empl_salariobase text(20)")
                listaScript.Add("ALTER TABLE cat_empleados ALTER COLUMN  empl_salariodiario text(20)")
                listaScript.Add("ALTER TABLE cat_empleados ADD COLUMN empl_sindicalizado TEXT(2);")
                listaScript.Add("ALTER TABLE cat_empleados ADD COLUMN empl_entidadFederativa TEXT(4) DEFAULT GRO")
                conector.ejecuta_transaccion(listaScript)
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                '--------------------------------------------------------------
                '   CATALOGOS DE COMPLEMENTO CON BASE AL SAT VERSIÓN 1.2
                '--------------------------------------------------------------
                'Catálogo de estados
                listaScript.Clear()
                ' Each catalog group starts with CREATE TABLE and continues with rows that have
                ' explicit IDs. On a database that already has the table, the CREATE returns an
                ' error, which keeps this block's label from being recorded on that run.
                listaScript.Add("CREATE TABLE cat_Estado( est_ID AUTOINCREMENT CONSTRAINT ind_est_ID PRIMARY KEY, est_clave text(4), est_descripcion text(250), est_pais text(4)); ")
                listaScript.Add("INSERT INTO cat_Estado VALUES(1 ,'AGU','Aguascalientes','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(2 ,'BCN','Baja California','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(3 ,'BCS','Baja California Sur','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(4 ,'CAM','Campeche','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(5 ,'CHP','Chiapas','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(6 ,'CHH','Chihuahua','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(7 ,'COA','Coahuila','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(8 ,'COL','Colima','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(9 ,'DIF','Ciudad de México','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(10,'DUR','Durango','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(11,'GUA','Guanajuato','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(12,'GRO','Guerrero','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(13,'HID','Hidalgo','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(14,'JAL','Jalisco','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(15,'MEX','Estado de México','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(16,'MIC','Michoacán','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(17,'MOR','Morelos','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(18,'NAY','Nayarit','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(19,'NLE','Nuevo León','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(20,'OAX','Oaxaca','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(21,'PUE','Puebla','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(22,'QUE','Querétaro','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(23,'ROO','Quintana Roo','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(24,'SLP','San Luis Potosí','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(25,'SIN','Sinaloa','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(26,'SON','Sonora','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(27,'TAB','Tabasco','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(28,'TAM','Tamaulipas','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(29,'TLA','Tlaxcala','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(30,'VER','Veracruz','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(31,'YUC','Yucatán','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(32,'ZAC','Zacatecas','MEX');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(33,'AL','Alabama','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(34,'AK','Alaska','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(35,'AZ','Arizona','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(36,'AR','Arkansas','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(37,'CA','California','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(38,'NC','Carolina del Norte','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(39,'SC','Carolina del Sur','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(40,'CO','Colorado','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(41,'CT','Connecticut','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(42,'ND','Dakota del Norte','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(43,'SD','Dakota del Sur','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(44,'DE','Delaware','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(45,'FL','Florida','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(46,'GA','Georgia','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(47,'HI','Hawái','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(48,'ID','Idaho','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(49,'IL','Illinois','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(50,'IN','Indiana','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(51,'IA','Iowa','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(52,'KS','Kansas','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(53,'KY','Kentucky','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(54,'LA','Luisiana','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(55,'ME','Maine','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(56,'MD','Maryland','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(57,'MA','Massachusetts','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(58,'MI','Míchigan','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(59,'MN','Minnesota','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(60,'MS','Misisipi','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(61,'MO','Misuri','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(62,'MT','Montana','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(63,'NE','Nebraska','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(64,'NV','Nevada','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(65,'NJ','Nueva Jersey','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(66,'NY','Nueva York','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(67,'NH','Nuevo Hampshire','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(68,'NM','Nuevo México','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(69,'OH','Ohio','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(70,'OK','Oklahoma','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(71,'OR','Oregón','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(72,'PA','Pensilvania','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(73,'RI','Rhode Island','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(74,'TN','Tennessee','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(75,'TX','Texas','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(76,'UT','Utah','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(77,'VT','Vermont','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(78,'VA','Virginia','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(79,'WV','Virginia Occidental','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(80,'WA','Washington','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(81,'WI','Wisconsin','USA');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(82,'WY','Wyoming','USA');")
                ' ChrW(160) is the non-breaking space, so several Canadian names are stored with
                ' that character before or after the text, and lookups by the plain name will not
                ' match them.
                listaScript.Add("INSERT INTO cat_Estado VALUES(83,'ON','Ontario" & ChrW(160) & "','CAN');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(84,'QC','" & ChrW(160) & "Quebec" & ChrW(160) & "','CAN');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(85,'NS','" & ChrW(160) & "Nueva Escocia','CAN');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(86,'NB','Nuevo Brunswick" & ChrW(160) & "','CAN');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(87,'MB','" & ChrW(160) & "Manitoba','CAN');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(88,'BC','" & ChrW(160) & "Columbia Británica','CAN');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(89,'PE','" & ChrW(160) & "Isla del Príncipe Eduardo','CAN');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(90,'SK','" & ChrW(160) & "Saskatchewan','CAN');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(91,'AB','" & ChrW(160) & "Alberta','CAN');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(92,'NL','" & ChrW(160) & "Terranova y Labrador','CAN');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(93,'NT','" & ChrW(160) & "Territorios del Noroeste','CAN');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(94,'YT','" & ChrW(160) & "Yukón','CAN');")
                listaScript.Add("INSERT INTO cat_Estado VALUES(95,'UN','" & ChrW(160) & "Nunavut','CAN'); ")
                conector.ejecuta_transaccion(listaScript)
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                'Catálogo de periodicidad de pago
                listaScript.Clear()
                listaScript.Add("CREATE TABLE cat_PeriodicidadPago( ppa_ID AUTOINCREMENT CONSTRAINT ind_ppa_ID PRIMARY KEY, ppa_clave text(4), ppa_descripcion text(250), ppa_dias integer); ")
                listaScript.Add("INSERT INTO cat_PeriodicidadPago VALUES(1, '01','Diario', 1);")
                listaScript.Add("INSERT INTO cat_PeriodicidadPago VALUES(2, '02','Semanal', 7);")
                listaScript.Add("INSERT INTO cat_PeriodicidadPago VALUES(3, '03','Catorcenal', 14);")
                listaScript.Add("INSERT INTO cat_PeriodicidadPago VALUES(4, '04','Quincenal', 15);")
                listaScript.Add("INSERT INTO cat_PeriodicidadPago VALUES(5, '05','Mensual', 30);")
                listaScript.Add("INSERT INTO cat_PeriodicidadPago VALUES(6, '06','Bimestral', 60);")
                listaScript.Add("INSERT INTO cat_PeriodicidadPago VALUES(7, '07','Unidad obra', 0);")
                listaScript.Add("INSERT INTO cat_PeriodicidadPago VALUES(8, '08','Comisión', 0);")
                listaScript.Add("INSERT INTO cat_PeriodicidadPago VALUES(9, '09','Precio alzado',0);")
                listaScript.Add("INSERT INTO cat_PeriodicidadPago VALUES(10, '99','Otra Periodicidad', 0); ")
                conector.ejecuta_transaccion(listaScript)
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                'Catálogo de régimen fiscal
                listaScript.Clear()
                listaScript.Add("CREATE TABLE cat_RegimenFiscal( reg_ID AUTOINCREMENT CONSTRAINT ind_reg_ID PRIMARY KEY, reg_clave text(4), reg_descripcion text(250), reg_fisica YESNO, reg_moral YESNO); ")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(1, '601','General de Ley Personas Morales',FALSE,TRUE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(2, '603','Personas Morales con Fines no Lucrativos',FALSE,TRUE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(3, '605','Sueldos y Salarios e Ingresos Asimilados a Salarios',TRUE,FALSE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(4, '606','Arrendamiento',TRUE,FALSE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(5, '608','Demás ingresos',TRUE,FALSE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(6, '609','Consolidación',FALSE,TRUE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(7, '610','Residentes en el Extranjero sin Establecimiento Permanente en México',FALSE,FALSE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(8, '611','Ingresos por Dividendos (socios y accionistas)',TRUE,FALSE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(9, '612','Personas Físicas con Actividades Empresariales y Profesionales',TRUE,FALSE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(10,'614','Ingresos por intereses',TRUE,FALSE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(11,'616','Sin obligaciones fiscales',TRUE,FALSE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(12,'620','Sociedades Cooperativas de Producción que optan por diferir sus ingresos',FALSE,TRUE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(13,'621','Incorporación Fiscal',TRUE,FALSE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(14,'622','Actividades Agrícolas,Ganaderas,Silvícolas y Pesqueras',TRUE,TRUE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(15,'623','Opcional para Grupos de Sociedades',FALSE,TRUE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(16,'624','Coordinados',FALSE,TRUE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(17,'628','Hidrocarburos',FALSE,TRUE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(18,'607','Régimen de Enajenación o Adquisición de Bienes',FALSE,TRUE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(19,'629','De los Regímenes Fiscales Preferentes y de las Empresas Multinacionales',TRUE,FALSE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(20,'630','Enajenación de acciones en bolsa de valores',TRUE,FALSE);")
                listaScript.Add("INSERT INTO cat_RegimenFiscal VALUES(21,'615','Régimen de los ingresos por obtención de premios',TRUE,FALSE);")
                conector.ejecuta_transaccion(listaScript)
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                'Catálogo de tipo de contratos
                listaScript.Clear()
                ' cat_tipocontrato keeps its IDs 0 to 5, which get the codes 01 to 06 and new
                ' descriptions, and receives new IDs 6 to 10 for the codes 07 to 10 and 99. The
                ' INSERTs supply three values, matching the table's shape once con_estatus is
                ' dropped and con_clave is added.
                listaScript.Add("ALTER TABLE cat_tipocontrato DROP COLUMN con_estatus;")
                listaScript.Add("ALTER TABLE cat_tipocontrato ADD COLUMN con_clave TEXT(4);")
                listaScript.Add("UPDATE cat_tipocontrato SET con_descripcion = 'Contrato de trabajo por tiempo indeterminado', con_clave ='01' WHERE con_ID = 0;")
                listaScript.Add("UPDATE cat_tipocontrato SET con_descripcion = 'Contrato de trabajo para obra determinada', con_clave ='02' WHERE con_ID = 1;")
                listaScript.Add("UPDATE cat_tipocontrato SET con_descripcion = 'Contrato de trabajo por tiempo determinado', con_clave ='03' WHERE con_ID = 2;")
                listaScript.Add("UPDATE cat_tipocontrato SET con_descripcion = 'Contrato de trabajo por temporada', con_clave ='04' WHERE con_ID = 3;")
                listaScript.Add("UPDATE cat_tipocontrato SET con_descripcion = 'Contrato de trabajo sujeto a prueba', con_clave ='05' WHERE con_ID = 4;")
                listaScript.Add("UPDATE cat_tipocontrato SET con_descripcion = 'Contrato de trabajo con capacitación inicial', con_clave ='06' WHERE con_ID = 5;")
                listaScript.Add("INSERT INTO cat_tipocontrato VALUES(6, 'Modalidad de contratación por pago de hora laborada', '07');")
                listaScript.Add("INSERT INTO cat_tipocontrato VALUES(7, 'Modalidad de trabajo por comisión laboral', '08');")
                listaScript.Add("INSERT INTO cat_tipocontrato VALUES(8, 'Modalidades de contratación donde no existe relación de trabajo', '09');")
                listaScript.Add("INSERT INTO cat_tipocontrato VALUES(9, 'Jubilación, pensión, retiro.', '10');")
                listaScript.Add("INSERT INTO cat_tipocontrato VALUES(10, 'Otro contrato','99'); ")
                conector.ejecuta_transaccion(listaScript)
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                'Catálogo tipos de deducciones
                listaScript.Clear()
                ' The deduction catalog is dropped and rebuilt, so its old rows and columns are
                ' gone. rel_empresa_deducciones is not touched here and keeps the codes it already
                ' copied. The new catalog has 100 rows whose ded_ID equals the numeric code.
                listaScript.Add("DROP TABLE cat_deducciones;")
                listaScript.Add("CREATE TABLE cat_deducciones(ded_ID AUTOINCREMENT CONSTRAINT ind_ded_ID PRIMARY KEY, ded_codigo text(4), ded_descripcion text(255));")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(1,'001','Seguridad social');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(2,'002','ISR');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(3,'003','Aportaciones a retiro, cesantía en edad avanzada y vejez.');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(4,'004','Otros');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(5,'005','Aportaciones a Fondo de vivienda');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(6,'006','Descuento por incapacidad');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(7,'007','Pensión alimenticia');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(8,'008','Renta');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(9,'009','Préstamos provenientes del Fondo Nacional de la Vivienda para los Trabajadores');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(10,'010','Pago por crédito de vivienda');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(11,'011','Pago de abonos INFONACOT');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(12,'012','Anticipo de salarios');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(13,'013','Pagos hechos con exceso al trabajador');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(14,'014','Errores');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(15,'015','Pérdidas');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(16,'016','Averías');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(17,'017','Adquisición de artículos producidos por la empresa o establecimiento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(18,'018','Cuotas para la constitución y fomento de sociedades cooperativas y de cajas de ahorro');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(19,'019','Cuotas sindicales');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(20,'020','Ausencia (Ausentismo)');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(21,'021','Cuotas obrero patronales');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(22,'022','Impuestos Locales');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(23,'023','Aportaciones voluntarias');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(24,'024','Ajuste en Gratificación Anual (Aguinaldo) Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(25,'025','Ajuste en Gratificación Anual (Aguinaldo) Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(26,'026','Ajuste en Participación de los Trabajadores en las Utilidades PTU Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(27,'027','Ajuste en Participación de los Trabajadores en las Utilidades PTU Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(28,'028','Ajuste en Reembolso de Gastos Médicos Dentales y Hospitalarios Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(29,'029','Ajuste en Fondo de ahorro Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(30,'030','Ajuste en Caja de ahorro Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(31,'031','Ajuste en Contribuciones a Cargo del Trabajador Pagadas por el Patrón Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(32,'032','Ajuste en Premios por puntualidad Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(33,'033','Ajuste en Prima de Seguro de vida Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(34,'034','Ajuste en Seguro de Gastos Médicos Mayores Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(35,'035','Ajuste en Cuotas Sindicales Pagadas por el Patrón Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(36,'036','Ajuste en Subsidios por incapacidad Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(37,'037','Ajuste en Becas para trabajadores y/o hijos Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(38,'038','Ajuste en Horas extra Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(39,'039','Ajuste en Horas extra Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(40,'040','Ajuste en Prima dominical Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(41,'041','Ajuste en Prima dominical Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(42,'042','Ajuste en Prima vacacional Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(43,'043','Ajuste en Prima vacacional Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(44,'044','Ajuste en Prima por antigüedad Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(45,'045','Ajuste en Prima por antigüedad Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(46,'046','Ajuste en Pagos por separación Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(47,'047','Ajuste en Pagos por separación Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(48,'048','Ajuste en Seguro de retiro Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(49,'049','Ajuste en Indemnizaciones Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(50,'050','Ajuste en Indemnizaciones Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(51,'051','Ajuste en Reembolso por funeral Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(52,'052','Ajuste en Cuotas de seguridad social pagadas por el patrón Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(53,'053','Ajuste en Comisiones Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(54,'054','Ajuste en Vales de despensa Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(55,'055','Ajuste en Vales de restaurante Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(56,'056','Ajuste en Vales de gasolina Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(57,'057','Ajuste en Vales de ropa Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(58,'058','Ajuste en Ayuda para renta Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(59,'059','Ajuste en Ayuda para artículos escolares Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(60,'060','Ajuste en Ayuda para anteojos Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(61,'061','Ajuste en Ayuda para transporte Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(62,'062','Ajuste en Ayuda para gastos de funeral Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(63,'063','Ajuste en Otros ingresos por salarios Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(64,'064','Ajuste en Otros ingresos por salarios Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(65,'065','Ajuste en Jubilaciones, pensiones o haberes de retiro Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(66,'066','Ajuste en Jubilaciones, pensiones o haberes de retiro Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(67,'067','Ajuste en Pagos por separación Acumulable');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(68,'068','Ajuste en Pagos por separación No acumulable');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(69,'069','Ajuste en Jubilaciones, pensiones o haberes de retiro Acumulable');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(70,'070','Ajuste en Jubilaciones, pensiones o haberes de retiro No acumulable');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(71,'071','Ajuste en Subsidio para el empleo (efectivamente entregado al trabajador)');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(72,'072','Ajuste en Ingresos en acciones o títulos valor que representan bienes Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(73,'073','Ajuste en Ingresos en acciones o títulos valor que representan bienes Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(74,'074','Ajuste en Alimentación Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(75,'075','Ajuste en Alimentación Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(76,'076','Ajuste en Habitación Exento');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(77,'077','Ajuste en Habitación Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(78,'078','Ajuste en Premios por asistencia');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(79,'079','Ajuste en Pagos distintos a los listados y que no deben considerarse como ingreso por sueldos, salarios o ingresos asimilados.');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(80,'080','Ajuste en Viáticos gravados');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(81,'081','Ajuste en Viáticos (entregados al trabajador)');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(82,'082','Ajuste en Fondo de ahorro Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(83,'083','Ajuste en Caja de ahorro Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(84,'084','Ajuste en Prima de Seguro de vida Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(85,'085','Ajuste en Seguro de Gastos Médicos Mayores Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(86,'086','Ajuste en Subsidios por incapacidad Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(87,'087','Ajuste en Becas para trabajadores y/o hijos Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(88,'088','Ajuste en Seguro de retiro Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(89,'089','Ajuste en Vales de despensa Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(90,'090','Ajuste en Vales de restaurante Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(91,'091','Ajuste en Vales de gasolina Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(92,'092','Ajuste en Vales de ropa Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(93,'093','Ajuste en Ayuda para renta Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(94,'094','Ajuste en Ayuda para artículos escolares Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(95,'095','Ajuste en Ayuda para anteojos Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(96,'096','Ajuste en Ayuda para transporte Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(97,'097','Ajuste en Ayuda para gastos de funeral Gravado');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(98,'098','Ajuste a ingresos asimilados a salarios gravados');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(99,'099','Ajuste a ingresos por sueldos y salarios gravados');")
                listaScript.Add("INSERT INTO cat_deducciones VALUES(100,'100','Ajuste en Viáticos exentos');")
                conector.ejecuta_transaccion(listaScript)
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                'Tipos de jornada
                listaScript.Clear()
                ' jor_ID 1 to 8 receive the codes 01 to 08, and ID 9 is added with code 99.
                listaScript.Add("ALTER TABLE cat_TipoJornada DROP COLUMN jor_estatus;")
                listaScript.Add("ALTER TABLE cat_TipoJornada ADD COLUMN jor_clave TEXT(3);")
                listaScript.Add("UPDATE cat_TipoJornada SET jor_clave = '01' WHERE jor_ID = 1; ")
                listaScript.Add("UPDATE cat_TipoJornada SET jor_clave = '02' WHERE jor_ID = 2; ")
                listaScript.Add("UPDATE cat_TipoJornada SET jor_clave = '03' WHERE jor_ID = 3; ")
                listaScript.Add("UPDATE cat_TipoJornada SET jor_clave = '04' WHERE jor_ID = 4; ")
                listaScript.Add("UPDATE cat_TipoJornada SET jor_clave = '05' WHERE jor_ID = 5; ")
                listaScript.Add("UPDATE cat_TipoJornada SET jor_clave = '06' WHERE jor_ID = 6; ")
                listaScript.Add("UPDATE cat_TipoJornada SET jor_clave = '07' WHERE jor_ID = 7; ")
                listaScript.Add("UPDATE cat_TipoJornada SET jor_clave = '08' WHERE jor_ID = 8; ")
                listaScript.Add("INSERT INTO cat_TipoJornada VALUES(9, 'Otra Jornada', '99'); ")
                conector.ejecuta_transaccion(listaScript)
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                'Riesgo de puesto
                listaScript.Clear()
                listaScript.Add("CREATE TABLE cat_RiesgoPuesto( rip_ID AUTOINCREMENT CONSTRAINT ind_rip_ID PRIMARY KEY, rip_clave text(3), rip_descripcion text(250)); ")
                ' Row 0, with an empty code, stands for an unspecified risk class, next to classes
                ' 1 to 5.
                listaScript.Add("INSERT INTO cat_RiesgoPuesto VALUES(0, '','SIN ESPECIFICAR');")
                listaScript.Add("INSERT INTO cat_RiesgoPuesto VALUES(1, '1','Clase I');")
                listaScript.Add("INSERT INTO cat_RiesgoPuesto VALUES(2, '2','Clase II'); ")
                listaScript.Add("INSERT INTO cat_RiesgoPuesto VALUES(3, '3','Clase III'); ")
                listaScript.Add("INSERT INTO cat_RiesgoPuesto VALUES(4, '4','Clase IV'); ")
                listaScript.Add("INSERT INTO cat_RiesgoPuesto VALUES(5, '5','Clase V'); ")
                conector.ejecuta_transaccion(listaScript)
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                'Tipo de otros pagos
                listaScript.Clear()
                listaScript.Add("CREATE TABLE cat_TipoOtroPago( otr_ID AUTOINCREMENT CONSTRAINT ind_otr_ID PRIMARY KEY, otr_clave text(4), otr_descripcion text(250)); ")
                listaScript.Add("INSERT INTO cat_TipoOtroPago VALUES(1, '001','Reintegro de ISR pagado en exceso (siempre que no haya sido enterado al SAT).');")
                listaScript.Add("INSERT INTO cat_TipoOtroPago VALUES(2, '002','Subsidio para el empleo (efectivamente entregado al trabajador).'); ")
                listaScript.Add("INSERT INTO cat_TipoOtroPago VALUES(3, '003','Viáticos (entregados al trabajador).'); ")
                listaScript.Add("INSERT INTO cat_TipoOtroPago VALUES(4, '004','Aplicación de saldo a favor por compensación anual.'); ")
                listaScript.Add("INSERT INTO cat_TipoOtroPago VALUES(5, '099','Pagos distintos a los listados y que no deben considerarse como ingreso por sueldos, salarios o ingresos asimilados.'); ")
                conector.ejecuta_transaccion(listaScript)
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                'Tipo de percepciones
                listaScript.Clear()
                ' The perception catalog is rebuilt with 41 rows whose IDs run from 1 to 41 while
                ' the codes skip numbers, so per_ID and code differ from row 7 on. Example: per_ID
                ' 7 holds code 009 and per_ID 41 holds code 050.
                listaScript.Add("DROP TABLE cat_percepciones;")
                listaScript.Add("CREATE TABLE cat_percepciones(per_ID AUTOINCREMENT CONSTRAINT ind_per_ID PRIMARY KEY, per_codigo text(4), per_descripcion text(255));")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(1,'001','Sueldos, Salarios  Rayas y Jornales');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(2,'002','Gratificación Anual (Aguinaldo)');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(3,'003','Participación de los Trabajadores en las Utilidades PTU');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(4,'004','Reembolso de Gastos Médicos Dentales y Hospitalarios');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(5,'005','Fondo de Ahorro');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(6,'006','Caja de ahorro');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(7,'009','Contribuciones a Cargo del Trabajador Pagadas por el Patrón');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(8,'010','Premios por puntualidad');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(9,'011','Prima de Seguro de vida');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(10,'012','Seguro de Gastos Médicos Mayores');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(11,'013','Cuotas Sindicales Pagadas por el Patrón');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(12,'014','Subsidios por incapacidad');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(13,'015','Becas para trabajadores y/o hijos');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(14,'019','Horas extra');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(15,'020','Prima dominical');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(16,'021','Prima vacacional');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(17,'022','Prima por antigüedad');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(18,'023','Pagos por separación');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(19,'024','Seguro de retiro');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(20,'025','Indemnizaciones');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(21,'026','Reembolso por funeral');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(22,'027','Cuotas de seguridad social pagadas por el patrón');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(23,'028','Comisiones');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(24,'029','Vales de despensa');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(25,'030','Vales de restaurante');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(26,'031','Vales de gasolina');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(27,'032','Vales de ropa');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(28,'033','Ayuda para renta');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(29,'034','Ayuda para artículos escolares');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(30,'035','Ayuda para anteojos');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(31,'036','Ayuda para transporte');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(32,'037','Ayuda para gastos de funeral');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(33,'038','Otros ingresos por salarios');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(34,'039','Jubilaciones, pensiones o haberes de retiro');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(35,'044','Jubilaciones, pensiones o haberes de retiro en parcialidades');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(36,'045','Ingresos en acciones o títulos valor que representan bienes');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(37,'046','Ingresos asimilados a salarios');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(38,'047','Alimentación');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(39,'048','Habitación');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(40,'049','Premios por asistencia');")
                listaScript.Add("INSERT INTO cat_percepciones VALUES(41,'050','Viáticos');")
                conector.ejecuta_transaccion(listaScript)
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                'Tipo de regimen laboral
                listaScript.Clear()
                ' After the old code and status columns are dropped, reg_ID 1 to 11 get the codes
                ' 02 to 11 and 99, along with new descriptions.
                listaScript.Add("ALTER TABLE cat_regimenempleado DROP COLUMN reg_codigo;")
                listaScript.Add("ALTER TABLE cat_regimenempleado DROP COLUMN reg_estatus;")
                listaScript.Add("ALTER TABLE cat_regimenempleado ADD COLUMN reg_clave TEXT(3);")
                listaScript.Add("UPDATE cat_regimenempleado SET reg_clave = '02',  reg_descripcion = 'Sueldos' WHERE reg_ID = 1; ")
                listaScript.Add("UPDATE cat_regimenempleado SET reg_clave = '03',  reg_descripcion = 'Jubilados' WHERE reg_ID = 2;  ")
                listaScript.Add("UPDATE cat_regimenempleado SET reg_clave = '04',  reg_descripcion = 'Pensionados' WHERE reg_ID = 3;  ")
                listaScript.Add("UPDATE cat_regimenempleado SET reg_clave = '05',  reg_descripcion = 'Asimilados Miembros Sociedades Cooperativas Produccion' WHERE reg_ID = 4;  ")
                listaScript.Add("UPDATE cat_regimenempleado SET reg_clave = '06',  reg_descripcion = 'Asimilados Integrantes Sociedades Asociaciones Civiles' WHERE reg_ID = 5;  ")
                listaScript.Add("UPDATE cat_regimenempleado SET reg_clave = '07',  reg_descripcion = 'Asimilados Miembros consejos' WHERE reg_ID = 6;  ")
                listaScript.Add("UPDATE cat_regimenempleado SET reg_clave = '08',  reg_descripcion = 'Asimilados comisionistas' WHERE reg_ID = 7;  ")
                listaScript.Add("UPDATE cat_regimenempleado SET reg_clave = '09',  reg_descripcion = 'Asimilados Honorarios' WHERE reg_ID = 8;  ")
                listaScript.Add("UPDATE cat_regimenempleado SET reg_clave = '10',  reg_descripcion = 'Asimilados acciones' WHERE reg_ID = 9;  ")
                listaScript.Add("UPDATE cat_regimenempleado SET reg_clave = '11',  reg_descripcion = 'Asimilados otros' WHERE reg_ID = 10;  ")
                listaScript.Add("UPDATE cat_regimenempleado SET reg_clave = '99',  reg_descripcion = 'Otro Regimen' WHERE reg_ID = 11;  ")
                conector.ejecuta_transaccion(listaScript)
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                '--------------------------------------------------------------
                '   CATALOGOS DE COMPLEMENTO CON BASE AL SAT VERSIÓN 1.3
                '--------------------------------------------------------------
                'Tipo de otros pagos
                listaScript.Clear()
                ' Other-payment codes 001 to 004 use IDs 1 to 4, and code 999 uses ID 999.
                listaScript.Add("CREATE TABLE cat_otrospagos(otp_ID AUTOINCREMENT CONSTRAINT ind_otp_ID PRIMARY KEY, otp_codigo text(4), otp_descripcion text(255));")
                listaScript.Add("INSERT INTO cat_otrospagos VALUES(1,'001','Reintegro de ISR pagado en exceso, siempre que no haya sido enterado al SAT');")
                listaScript.Add("INSERT INTO cat_otrospagos VALUES(2,'002','Subsidio para el empleo, efectivamente entregado al trabajador');")
                listaScript.Add("INSERT INTO cat_otrospagos VALUES(3,'003','Viáticos entregados al trabajador');")
                listaScript.Add("INSERT INTO cat_otrospagos VALUES(4,'004','Aplicación de saldo a favor por compensación anual.');")
                listaScript.Add("INSERT INTO cat_otrospagos VALUES(999,'999','Pagos distintos a los listados y que no deben considerarse como ingreso por sueldos, salarios o ingresos asimilados.');")
                conector.ejecuta_transaccion(listaScript)
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)

                'Relación de otros pagos por empresa
                listaScript.Clear()
                ' Rows are seeded for company 1 only; no other company gets other-payment entries
                ' here.
                listaScript.Add("CREATE TABLE rel_empresa_otrospagos(reo_ID AUTOINCREMENT CONSTRAINT ind_reo_ID PRIMARY KEY, reo_empresaID text(4), reo_codigo text(4), reo_clave text(15), reo_descripcion memo, reo_estatus yesno);")
                listaScript.Add("INSERT INTO rel_empresa_otrospagos VALUES(1,1,'001','001','Reintegro de ISR pagado en exceso (siempre que no haya sido enterado al SAT', TRUE);")
                listaScript.Add("INSERT INTO rel_empresa_otrospagos VALUES(2,1,'002','002','Subsidio para el empleo (efectivamente entregado al trabajador', TRUE);")
                listaScript.Add("INSERT INTO rel_empresa_otrospagos VALUES(3,1,'003','003','Viáticos (entregados al trabajador', TRUE);")
                listaScript.Add("INSERT INTO rel_empresa_otrospagos VALUES(4,1,'004','004','Aplicación de saldo a favor por compensación anual.', TRUE);")
                listaScript.Add("INSERT INTO rel_empresa_otrospagos VALUES(999,1,'999','999','Pagos distintos a los listados y que no deben considerarse como ingreso por sueldos, salarios o ingresos asimilados.', TRUE);")
                conector.ejecuta_transaccion(listaScript)
                If conector.mensaje_de_error <> "" Then error_txt.Add(conector.mensaje_de_error)
                listaScript.Clear()
                If error_txt.Count = 0 Then
                    versionesDisponibles.Add("1.3.1.1")
                End If
            End If
            'ACTUALIZAMOS EL NÚMERO DE VERSIÓN DE LA BASE 
            conector.ejecutar_escalar("UPDATE configuracion SET conf_version = '" & versionesDisponibles.Item(versionesDisponibles.Count - 1).ToString & "'")
            versionesDisponibles.RemoveAt(0) 'La primer versión reportada no es actualizador, es la actual.
            For Each versionActualizada As String In versionesDisponibles
                VersionesActualizadas &= "Correcciones de versión " & versionActualizada & "." & vbNewLine
            Next
            ' Success is judged by the connector's error after the version update, not by
            ' error_txt. The result is the last recorded label, or "" when that update failed or
            ' no step succeeded.
            If conector.mensaje_de_error = "" AndAlso versionesDisponibles.Count > 0 Then
                respuesta = versionesDisponibles(versionesDisponibles.Count - 1).ToString
            Else
                respuesta = ""
            End If
        Else
            'No se necesitan actualizaciones
        End If
        End Using

        ' Errors raised inside the blocks are never returned as text; the caller gets only the
        ' label or an empty string.
        Return respuesta
    End Function

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The class holds nothing to release, so disposing only sets the flag, and repeated calls
        ' do no more.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Código agregado por Visual Basic para implementar correctamente el modelo descartable.
    Private disposedValue As Boolean ' Para detectar llamadas redundantes

    ' Este código agregado por Visual Basic es para implementar correctamente el modelo descartable.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' No cambie este código. Coloque el código de limpieza en Dispose(disposing As Boolean).
        Dispose(True)
        ' No finalizer is declared in this class, so this call only completes the standard
        ' disposal pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
