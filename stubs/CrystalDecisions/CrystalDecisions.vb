' Plain stand-in for SAP Crystal Reports for .NET (namespaces CrystalDecisions.CrystalReports.Engine,
' CrystalDecisions.Shared and CrystalDecisions.Windows.Forms), a report renderer that can't be had
' here and is not rebuilt. It holds only the members the program calls (frmReportes, clsEvlaFen,
' TiposCFDIControl): a ReportDocument keeps the .rpt path, the data source and the parameters it is
' given without reading the .rpt; Export writes a plain one-page PDF naming the report and what it
' was given; the viewer shows that a report is loaded.
Imports System.Collections.Generic
Imports System.Data
Imports System.IO
Imports System.Text
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.Shared

    Public Enum ExportFormatType
        PortableDocFormat
    End Enum

    Public Enum ExportDestinationType
        DiskFile
    End Enum

    Public Class DiskFileDestinationOptions
        Public Property DiskFileName As String = ""
    End Class

    Public Class ExportOptions
        Public Property ExportFormatType As ExportFormatType = ExportFormatType.PortableDocFormat
        Public Property ExportDestinationType As ExportDestinationType = ExportDestinationType.DiskFile
        Public Property ExportDestinationOptions As Object

        Public Shared Function CreateDiskFileDestinationOptions() As DiskFileDestinationOptions
            Return New DiskFileDestinationOptions()
        End Function
    End Class

    Public Class ParameterField
        Public Property Name As String = ""
        ''' <summary>The subreport the parameter belongs to; "" for the main report.</summary>
        Public Property ReportName As String = ""
        Friend Property Valor As Object
    End Class

    Public Class ParameterFields
        Inherits List(Of ParameterField)
    End Class

End Namespace

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class SectionFormat
        Public Property EnableSuppress As Boolean
    End Class

    Public Class Section
        Public Property Name As String = ""
        Public ReadOnly Property SectionFormat As New SectionFormat()
    End Class

    ''' <summary>Sections by name; a section is kept from the first time it is asked for.</summary>
    Public Class Sections
        Private ReadOnly _secciones As New Dictionary(Of String, Section)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal name As String) As Section
            Get
                ' Any name gives a section, made the first time it is asked for. Its
                ' EnableSuppress is only stored and changes no output, unlike Crystal, which
                ' leaves a suppressed section out of the rendered report.
                If Not _secciones.ContainsKey(name) Then _secciones(name) = New Section With {.Name = name}
                Return _secciones(name)
            End Get
        End Property
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections()
    End Class

    Public Class Subreports
        Inherits List(Of ReportDocument)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ReportDocument
            Get
                Return Find(Function(r) r.Name = name)
            End Get
        End Property
    End Class

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Public Property Name As String = ""
        Public ReadOnly Property FilePath As String = ""
        Public ReadOnly Property DataSource As Object
        Public ReadOnly Property ParameterFields As New ParameterFields()
        Public ReadOnly Property Subreports As New Subreports()
        Public ReadOnly Property ReportDefinition As New ReportDefinition()

        ''' <summary>Keeps the path of the .rpt file, which must be there; its content is not read.</summary>
        Public Sub Load(ByVal filename As String)
            ' This only checks that the file exists and never reads it. Crystal parses the .rpt
            ' and fails on a file that is not a report.
            If Not File.Exists(filename) Then Throw New FileNotFoundException("Load report failed.", filename)
            _FilePath = filename
            Name = Path.GetFileName(filename)
        End Sub

        Public Sub SetDataSource(ByVal dataSet As Object)
            _DataSource = dataSet
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object)
            SetParameterValue(name, val, "")
        End Sub

        Public Sub SetParameterValue(ByVal name As String, ByVal val As Object, ByVal subreport As String)
            ' A name not seen before is added here as a new parameter. Crystal throws for a
            ' parameter the report does not define.
            Dim campo As ParameterField = ParameterFields.Find(Function(p) p.Name = name AndAlso p.ReportName = subreport)
            If campo Is Nothing Then
                campo = New ParameterField With {.Name = name, .ReportName = subreport}
                ParameterFields.Add(campo)
            End If
            campo.Valor = val
        End Sub

        ''' <summary>Lines that stand for the report: its name, the tables it was given and its parameters.</summary>
        Friend Function Resumen() As List(Of String)
            Dim lineas As New List(Of String) From {"Reporte: " & Name}
            Dim tablas As New List(Of DataTable)
            If TypeOf DataSource Is DataSet Then
                For Each t As DataTable In DirectCast(DataSource, DataSet).Tables
                    tablas.Add(t)
                Next
            ElseIf TypeOf DataSource Is DataTable Then
                tablas.Add(DirectCast(DataSource, DataTable))
            End If
            For Each t As DataTable In tablas
                lineas.Add("Tabla " & t.TableName & ": " & t.Rows.Count & " fila(s)")
            Next
            For Each p As ParameterField In ParameterFields
                lineas.Add("Parámetro " & p.Name & " = " & Convert.ToString(p.Valor))
            Next
            Return lineas
        End Function

        ''' <summary>Writes a plain PDF at the disk file named by the options.</summary>
        Public Sub Export(ByVal exportOptions As ExportOptions)
            Dim destino As DiskFileDestinationOptions = DirectCast(exportOptions.ExportDestinationOptions, DiskFileDestinationOptions)
            ' Writes a one-page summary (the report name, the rows in each table, the parameter
            ' values) instead of the laid-out pages Crystal renders. ExportFormatType is never
            ' read.
            File.WriteAllBytes(destino.DiskFileName, PdfSencillo(Resumen()))
        End Sub

        ''' <summary>Prints one page with the lines that stand for the report on the printer given.</summary>
        Public Sub PrintToPrinter(ByVal printerSettings As System.Drawing.Printing.PrinterSettings, ByVal pageSettings As System.Drawing.Printing.PageSettings, ByVal reformatReportPageSettings As Boolean)
            ' Prints one page of summary lines however long the report is, and
            ' reformatReportPageSettings is ignored. Crystal prints the rendered report.
            Using documento As New System.Drawing.Printing.PrintDocument()
                documento.PrinterSettings = printerSettings
                documento.DefaultPageSettings = pageSettings
                AddHandler documento.PrintPage,
                    Sub(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
                        Using letra As New System.Drawing.Font("Arial", 10)
                            e.Graphics.DrawString(String.Join(vbCrLf, Resumen()), letra, System.Drawing.Brushes.Black, e.MarginBounds.Location)
                        End Using
                    End Sub
                documento.Print()
            End Using
        End Sub

        ''' <summary>Unloads the report.</summary>
        Public Sub Close()
            _FilePath = ""
            _DataSource = Nothing
        End Sub

        ''' <summary>A one-page PDF with one line of Helvetica text for each line given.</summary>
        Private Shared Function PdfSencillo(ByVal lineas As List(Of String)) As Byte()
            Dim texto As New StringBuilder("BT /F1 12 Tf 50 750 Td 16 TL")
            For Each linea As String In lineas
                texto.Append(" (").Append(linea.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")).Append(") '")
            Next
            texto.Append(" ET")
            Dim contenido As Byte() = Latin1(texto.ToString())
            Dim objetos As String() = {
                "<< /Type /Catalog /Pages 2 0 R >>",
                "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
                "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Resources << /Font << /F1 4 0 R >> >> /Contents 5 0 R >>",
                "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>",
                "<< /Length " & contenido.Length & " >>"}
            Using ms As New MemoryStream()
                Dim escribir As Action(Of String) = Sub(s) ms.Write(Latin1(s), 0, s.Length)
                Dim posiciones As New List(Of Long)
                escribir("%PDF-1.4" & vbLf)
                For i As Integer = 0 To objetos.Length - 1
                    posiciones.Add(ms.Position)
                    escribir((i + 1) & " 0 obj" & vbLf & objetos(i) & vbLf)
                    If i = objetos.Length - 1 Then
                        escribir("stream" & vbLf)
                        ms.Write(contenido, 0, contenido.Length)
                        escribir(vbLf & "endstream" & vbLf)
                    End If
                    escribir("endobj" & vbLf)
                Next
                Dim xref As Long = ms.Position
                escribir("xref" & vbLf & "0 " & (objetos.Length + 1) & vbLf & "0000000000 65535 f " & vbLf)
                For Each p As Long In posiciones
                    escribir(p.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                escribir("trailer" & vbLf & "<< /Size " & (objetos.Length + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>One byte a character: Latin-1, which WinAnsiEncoding shares for Spanish text; others become "?".</summary>
        Private Shared Function Latin1(ByVal texto As String) As Byte()
            Dim bytes(texto.Length - 1) As Byte
            For i As Integer = 0 To texto.Length - 1
                bytes(i) = CByte(If(AscW(texto(i)) < 256, AscW(texto(i)), AscW("?"c)))
            Next
            Return bytes
        End Function
    End Class

End Namespace

Namespace CrystalDecisions.Windows.Forms

    Public Enum ToolPanelViewType
        None = 0
    End Enum

    ''' <summary>The page area of the viewer; here it shows the lines that stand for the loaded report.</summary>
    Public Class PageView
        Inherits System.Windows.Forms.Panel

        Friend ReadOnly Texto As New System.Windows.Forms.Label With {.Dock = System.Windows.Forms.DockStyle.Fill, .TextAlign = System.Drawing.ContentAlignment.MiddleCenter}

        Public Sub New()
            Controls.Add(Texto)
        End Sub
    End Class

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly _pagina As New PageView With {.Dock = System.Windows.Forms.DockStyle.Fill}
        Private _reporte As Object

        Public Sub New()
            Controls.Add(_pagina)
            _pagina.Texto.Text = "Sin reporte cargado"
        End Sub

        Public Property ReportSource As Object
            Get
                Return _reporte
            End Get
            Set(ByVal value As Object)
                _reporte = value
                Dim doc As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(value, CrystalDecisions.CrystalReports.Engine.ReportDocument)
                If doc Is Nothing Then
                    _pagina.Texto.Text = "Sin reporte cargado"
                Else
                    ' The viewer shows the summary text in a label instead of the rendered pages
                    ' Crystal draws. Any value that is not a ReportDocument, Nothing included,
                    ' shows the empty message.
                    _pagina.Texto.Text = "Reporte cargado" & vbCrLf & String.Join(vbCrLf, doc.Resumen())
                End If
            End Set
        End Property

        ''' <summary>
        ''' These display and button settings are only stored. This viewer has no toolbar, status
        ''' bar or group tree for them to show or hide, unlike the Crystal viewer.
        ''' </summary>
        Public Property ActiveViewIndex As Integer
        Public Property ToolPanelView As ToolPanelViewType
        Public Property DisplayStatusBar As Boolean = True
        Public Property DisplayToolbar As Boolean = True
        Public Property DisplayBackgroundEdge As Boolean = True
        Public Property EnableDrillDown As Boolean = True
        Public Property EnableToolTips As Boolean = True
        Public Property ShowCloseButton As Boolean = True
        Public Property ShowExportButton As Boolean = True
        Public Property ShowGotoPageButton As Boolean = True
        Public Property ShowGroupTreeButton As Boolean = True
        Public Property ShowPageNavigateButtons As Boolean = True
        Public Property ShowParameterPanelButton As Boolean = True
        Public Property ShowPrintButton As Boolean = True
        Public Property ShowRefreshButton As Boolean = True
        Public Property ShowTextSearchButton As Boolean = True

        Private _zoom As Integer = 100

        ''' <summary>Keeps the zoom asked for (1 whole page, 2 page width, or a percentage).</summary>
        Public Sub Zoom(ByVal zoomLevel As Integer)
            ' Only stored, so the shown text keeps its size, unlike the Crystal viewer, which
            ' rescales the page.
            _zoom = zoomLevel
        End Sub
    End Class

End Namespace
