Option Strict On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports CrystalDecisions.Windows.Forms
Imports System.IO


Public Class frmReportes

    ''' <summary>
    ''' Ruta de reporte
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum TipoDeReporte
        CorteDeCaja = 1
        ReciboDeArrendamiento = 2
        ReciboDeHonorarios = 3
        FacturaElectronica = 4
        Cotizacion = 5

    End Enum

    ''' <summary>
    ''' Reporte a lanzar
    ''' </summary>
    ''' <remarks></remarks>
    Public Reporte As Integer

    ''' <summary>
    ''' No de reporte de pedido
    ''' </summary>
    ''' <remarks></remarks>
    Public Pedido As String

    ''' <summary>
    ''' DataSet a mostrar en el visor
    ''' </summary>
    ''' <remarks></remarks>
    Public dtsDatos As New System.Data.DataSet

    ''' <summary>
    ''' DataSet de complementos
    ''' </summary>
    ''' <remarks></remarks>
    Public dtsDatosComplementos As New System.Data.DataSet

    ''' <summary>
    ''' Directorio donde se encuentran los reportes
    ''' </summary>
    ''' <remarks></remarks>
    Public strRuta_rpt As String

    ''' <summary>
    ''' Ruta hacia el reporte de complementos
    ''' </summary>
    ''' <remarks></remarks>
    Public strRuta_rpt_Complementos As String

    ''' <summary>
    ''' Fecha inicial
    ''' </summary>
    ''' <remarks></remarks>
    Public strDesde As String

    ''' <summary>
    ''' Fecha final
    ''' </summary>
    ''' <remarks></remarks>
    Public strHasta As String

    ''' <summary>
    ''' Indica si el formulario ya está cargado
    ''' </summary>
    ''' <remarks></remarks>
    Public estaCargado As Boolean

    ''' <summary>
    ''' Núm de decimales que aplicarán a los totales
    ''' </summary>
    ''' <remarks></remarks>
    Public intNumDecimales As Integer = 2

    ''' <summary>
    ''' Reporte actual
    ''' </summary>
    ''' <remarks></remarks>
    Dim cr As CrystalDecisions.CrystalReports.Engine.ReportDocument


    ''' <summary>
    ''' Libera los recursos de este formulario al cerrarse
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmReportes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Disposing here frees the viewer and its report as soon as the window closes, so this
        ' instance cannot be shown again.
        If crvVisor IsNot Nothing Then
            Dim doc As ReportDocument = TryCast(crvVisor.ReportSource, ReportDocument)
            If doc IsNot Nothing Then
                crvVisor.ReportSource = Nothing
                doc.Close()
                doc.Dispose()
            End If
        End If
        If cr IsNot Nothing Then
            cr.Close()
            cr.Dispose()
            cr = Nothing
        End If
        Me.Dispose()
        System.GC.Collect()
    End Sub


    ''' <summary>
    ''' Callers set strRuta_rpt and dtsDatos, plus dtsDatosComplementos when the template has that
    ''' subreport, before showing the form.
    ''' </summary>
    Private Sub frmReportes_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If crvVisor Is Nothing Then
            Me.Close()
            Exit Sub
        End If

        '----------------------------------
        'Pasamos datos al reporte
        Try


            '-----------------------------------
            'Renderizamos el reporte

            'Instanciamos el reporte
            cr = New ReportDocument

            'Cargamos la ruta
            cr.Load(strRuta_rpt)

            'Si es la versión free, mostramos la sección de publicidad
            If My.Settings.TipoVersion = 1 Then
                ' Only TipoVersion 1 unsuppresses the section; other values keep whatever the
                ' template defines.
                cr.ReportDefinition.Sections("PUBLICIDAD").SectionFormat.EnableSuppress = False
            End If

            'Lo pasamos el Dset con los datos
            cr.SetDataSource(dtsDatos)

            'Hago un ciclo para ir buscando al Subreporte dentro del reporte principal
            For Each sub_r As CrystalDecisions.CrystalReports.Engine.ReportDocument In cr.Subreports
                ' The match is exact and includes the .rpt extension.
                If sub_r.Name = "rptComplementos.rpt" Then
                    cr.Subreports("rptComplementos.rpt").SetDataSource(dtsDatosComplementos)
                End If
            Next

            For Each param As ParameterField In cr.ParameterFields
                If param.Name = "NumDecimales" Then
                    ' A NumDecimales parameter owned by the subreport must be set in its scope;
                    ' every other one goes to the main report.
                    If param.ReportName <> "" And param.ReportName = "rptComplementos.rpt" Then
                        cr.SetParameterValue("NumDecimales", My.Settings.NumDecimales, param.ReportName)
                    Else
                        ' The value comes from My.Settings, so it is the same for every report
                        ' opened.
                        cr.SetParameterValue("NumDecimales", My.Settings.NumDecimales)
                    End If

                End If
            Next


            'Lanzamos el reporte
            Me.crvVisor.ReportSource = cr

            ' The viewer keeps the document through ReportSource; this only drops the form's own
            ' reference.
            cr = Nothing

        Catch ex As Exception
            ' On any failure the form still opens, with an empty viewer.
            MessageBoxes.Show("Ocurrio un error al cargar la vista previa con el siguiente detalle:" & vbCrLf &
                              ex.Message, "Error al cargar reporte")

        End Try

        System.GC.Collect()


    End Sub


    ''' <summary>
    ''' Obtiene las plantillas de reportes que se encuentran en la ruta actual
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function buscar_plantillas_rpt() As String()

        ' Searches the startup folder, not strRuta_rpt.
        Dim arcs() As String
        Dim nom_arc As String = ""

        'Obtiene el array con las direcciones completas del los archivos contenidos en la ruta
        arcs = Directory.GetFiles(Application.StartupPath)

        'Obtiene el nombre_de_arhivo.extension de todos los archivos ubicados en la ruta
        'que coinciden con la ruta y el patron especificados
        For Each arc As String In arcs
            ' The comparison is case-sensitive, so files ending in .RPT are skipped.
            If System.IO.Path.GetExtension(arc) = ".rpt" Then
                nom_arc &= System.IO.Path.GetFileName(arc) & "|"
            End If
        Next

        'Obtiene un arreglo con el nombre de los archivos separados por "|"
        If nom_arc <> "" Then
            ' The trailing separator leaves an empty last entry: a.rpt|b.rpt| gives {a.rpt, b.rpt,
            ' ""}.
            Return nom_arc.ToString.Split("|"c)
        Else
            ' Callers must handle Nothing when no template is found.
            Return Nothing
        End If

    End Function


    Public Sub New()

        ' Esta llamada es exigida por el diseñador.
        Try

            InitializeComponent()

        Catch ex As Exception
            ' Reached when InitializeComponent fails, as when the Crystal Reports runtime cannot
            ' be loaded.
            MessageBoxes.Show("Posiblemente necesite instalar SAP Crystal Reports en su equipo." & vbNewLine &
                              ex.Message,
                              "Error al cargar el formulario",
                              MessageBoxButtons.OK,
                              MessageBoxIcon.Error)
            Me.Close()
        End Try

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

End Class
