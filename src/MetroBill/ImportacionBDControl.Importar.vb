' Runs a database import as a fixed sequence of steps on the calling thread, updating a status
' label, a progress bar, per-step labels and a grid log as it goes. The _baseEcco field picks one
' of two paths. When it is False, the control runs a long chain of import routines in a set order,
' then disposes the shared data tables. When it is True, it loads temporary ECCO tables, then
' imports clients, the company and products, setting the bar to fixed values. Both paths read the
' shared field _strMensajeDeError after a step to decide whether to log success or failure.
Imports System.Windows.Forms



Namespace MetroBill
Partial Public Class ImportacionBDControl
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Every log entry follows one pattern: add a row, then fill the last row by index. Column 0
    ''' holds an image from listaImagenes (index 0 for normal, 1 for error), column 2 the text,
    ''' column 3 a 0/1 flag matching the image, and column 4 a timestamp. Column 1 is never set
    ''' here.
    ''' </summary>
    Private Sub Importar()
        ' Called before the branch, so both paths start from whatever state it sets.
        reinicializarControles()

        If (Not _baseEcco) Then
            Dim objConector As New clsConectorBD.clsConectorBD(NuevaRuta, My.Settings.TipoConexion)
            ' Each early step follows the same pattern: set the status text, call the routine, add
            ' one to the bar, then reveal that step's label.
            LabelX13OperacionTotal.Text = "Importando Tipos de Productos"
            importarTipoProducto()
            ' Value must stay within the bar's Maximum or WinForms throws. This branch adds 1
            ' thirteen times, so Maximum must be at least 13 above the starting value.
            ProgressBarX2.Value = ProgressBarX2.Value + 1
            LabelXTipoProductos.Visible = True
            LabelX13OperacionTotal.Text = "Importando Tipos de Comprobante"
            importarTipoComprobante()
            ProgressBarX2.Value = ProgressBarX2.Value + 1
            LabelX13OperacionTotal.Text = "Importando Regímenes Fiscales"
            importarRegimenes()
            ProgressBarX2.Value = ProgressBarX2.Value + 1
            LabelXRegimenes.Visible = True
            LabelX13OperacionTotal.Text = "Importando Empresas"
            importarEmpresas()
            ProgressBarX2.Value = ProgressBarX2.Value + 1
            LabelXEmpresas.Visible = True
            LabelX13OperacionTotal.Text = "Importando Series"
            importarSeries()
            ProgressBarX2.Value = ProgressBarX2.Value + 1
            LabelXSeries.Visible = True
            LabelX13OperacionTotal.Text = "Importando SMTP"
            importarSMTP()
            ProgressBarX2.Value = ProgressBarX2.Value + 1
            LabelXSMTP.Visible = True
            LabelX13OperacionTotal.Text = "Importando Regímenes de Empresas"
            ' The company-regime link step runs only after both regimes and companies have been
            ' imported earlier in this sequence.
            importarRegimen_Empresa()
            ProgressBarX2.Value = ProgressBarX2.Value + 1
            LabelXRegimenesEmpresa.Visible = True
            LabelX13OperacionTotal.Text = "Creando Datos Para Tipos de Comprobantes"
            ' This step advances the bar with no routine called between the label change and the
            ' increment, so it still counts toward the thirteen.
            ProgressBarX2.Value = ProgressBarX2.Value + 1
            LabelX13OperacionTotal.Text = "Importando Tipos de Usuarios"
            importarTipoUsuario()
            ProgressBarX2.Value = ProgressBarX2.Value + 1
            LabelXTipoUsuarios.Visible = True
            LabelX13OperacionTotal.Text = "Importando Usuarios"
            importarUsuarios()
            ProgressBarX2.Value = ProgressBarX2.Value + 1
            LabelXUsuarios.Visible = True
            ' Runs with no status text, log row or progress step of its own.
            importaMetodo()
            log.Rows.Add()
            LabelX13OperacionTotal.Text = "Importando Productos"
            log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
            log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Productos"
            log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
            ' Date.Now.Date has a midnight time, and VB's string conversion drops a midnight time,
            ' so only the short date appears. At 14:05:09.042 this gives "<short date>
            ' 14:05:09:042". Date.Now is read again for each part, so the parts can come from
            ' slightly different instants.
            log.Rows(log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            importar_productos()
            ' An empty _strMensajeDeError is taken as success. Any text is appended to the error
            ' row instead.
            If (_strMensajeDeError = "") Then
                log.Rows.Add()
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Productos importados"
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                log.Rows(log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            Else
                log.Rows.Add()
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Error al importar Productos. " + _strMensajeDeError
                ' Image 1 and flag 1 mark this row as an error so it stands out from the normal
                ' rows.
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                log.Rows(log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            End If
            ProgressBarX2.Value = ProgressBarX2.Value + 1
            LabelX12Productos.Visible = True
            log.Rows.Add()
            LabelX13OperacionTotal.Text = "Importando Clientes"
            log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
            log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Clientes"
            log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
            log.Rows(log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            importar_clientes()
            If (_strMensajeDeError = "") Then
                log.Rows.Add()
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Clientes importados"
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                log.Rows(log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            Else
                log.Rows.Add()
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Error al importar Clientes. " + _strMensajeDeError
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                log.Rows(log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            End If
            ProgressBarX2.Value = ProgressBarX2.Value + 1
            LabelX15Clientes.Visible = True
            log.Rows.Add()
            log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
            log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Facturas"
            log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
            log.Rows(log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            LabelX13OperacionTotal.Text = "Importando Facturas"
            ' The invoice step, labelled Facturas in the status text and log.
            importarFolio()
            If (_strMensajeDeError = "") Then
                log.Rows.Add()
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Facturas importadas"
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                log.Rows(log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            Else
                log.Rows.Add()
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Error al importar Facturas. " + _strMensajeDeError
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                log.Rows(log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
                ' Only the invoice step also shows a message box, which blocks until the user
                ' dismisses it.
                MessageBoxes.Show(_strMensajeDeError)
            End If
            ProgressBarX2.Value = ProgressBarX2.Value + 1
            LabelX16Folios.Visible = True

            ' Releases the twelve data tables held in fields once the products, clients and
            ' invoice steps have run. The ECCO branch never reaches these calls.
            _dtbClasificacion.Dispose()
            _dtbCliente.Dispose()
            _dtbcondicionesPago.Dispose()
            _dtbEmpresa.Dispose()
            _dtbmetodoPago.Dispose()
            _dtbnoIdentificador.Dispose()
            _dtbProductos.Dispose()
            _dtbtablaClienteViejo.Dispose()
            _dtbtablaProductosViejo.Dispose()
            _dtbtipoComprbante.Dispose()
            _dtbTipoProducto.Dispose()
            _dtbunidadMedida.Dispose()

            ' Forces a collection right after the tables are released.
            GC.Collect()

            ' Disabling the button stops a second run from this control on this path. The ECCO
            ' branch leaves the button as it is.
            btnImportar.Enabled = False

            ' Called last, after logging and cleanup are finished.
            detenerControles()
        Else
            ' Hides every lb step label first, so that only the ones this path turns on below are
            ' shown.
            lbRegimen.Visible = False
            lbTipoProd.Visible = False
            lbCliente.Visible = False
            lbRegimenEmpre.Visible = False
            lbEmpresa.Visible = False
            lbFactura.Visible = False
            lbSmtp.Visible = False
            lbUsuario.Visible = False
            lbProducto.Visible = False
            lbSerie.Visible = False
            lbTipoUsuario.Visible = False
            LabelXTipoProductos.Visible = True
            ' Must run before the three ECCO import calls that follow.
            CargarDatosTemporalesTablasECCO()
            log.Rows.Add()
            LabelX13OperacionTotal.Text = "Importando Clientes"
            log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
            log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Clientes"
            log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
            log.Rows(log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            lbCliente.Visible = True
            ' Clients get only a start row in the log. No success or error row is written for this
            ' step.
            ImportacionClientesECCO()
            ' This branch sets the bar to fixed values (3, 6, then 12) instead of incrementing it,
            ' so Maximum must be at least 12.
            ProgressBarX2.Value = 3
            LabelXRegimenesEmpresa.Visible = True
            PictureBox1.Visible = False
            ' The company label is moved to (38, 19) in place of the hidden PictureBox1.
            lbEmpresa.Location = New Point(38, 19)
            lbEmpresa.Visible = True
            log.Rows.Add()
            LabelX13OperacionTotal.Text = "Importando Empresa"
            log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
            log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Empresa"
            log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
            log.Rows(log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            ' Like the clients step, the company step logs only its start row.
            ImportarEmpresaECCO()
            LabelXTipoProductos.Visible = True
            ProgressBarX2.Value = 6
            log.Rows.Add()
            LabelX13OperacionTotal.Text = "Importando Productos"
            log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
            log.Rows(log.Rows.Count - 1).Cells(2).Value = "Importando Productos"
            log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
            log.Rows(log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            ' The product label is moved to (3, 29) before it is shown.
            lbProducto.Location = New Point(3, 29)
            lbProducto.Visible = True
            ImportarcionProductosECCO()
            LabelXSeries.Visible = True
            ProgressBarX2.Value = 12

            ' The product step is the only one on this path whose result is logged. There is no
            ' dispose, button change or detenerControles call afterwards.
            If (_strMensajeDeError = "") Then
                log.Rows.Add()
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Productos importados"
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(0)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 0
                log.Rows(log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            Else
                log.Rows.Add()
                log.Rows(log.Rows.Count - 1).Cells(2).Value = "Error al importar Productos. " + _strMensajeDeError
                log.Rows(log.Rows.Count - 1).Cells(0).Value = listaImagenes.Images(1)
                log.Rows(log.Rows.Count - 1).Cells(3).Value = 1
                log.Rows(log.Rows.Count - 1).Cells(4).Value = Date.Now.Date & " " & Date.Now.Hour.ToString("00") & ":" & Date.Now.Minute.ToString("00") & ":" & Date.Now.Second.ToString("00") & ":" & Date.Now.Millisecond.ToString("000")
            End If

        End If


    End Sub


End Class
End Namespace
