' Stand-in for Microsoft.Office.Interop.Excel (Excel driven through COM), which is not to be had
' here. It holds only the members clsExcel.ExportExcel calls: a workbook keeps the cell values it
' is given and SaveAs writes them as a real .xlsx with the served package ClosedXML.
' The program makes the Application with New, not with CreateObject, so no ProgId is needed.
Imports System.Collections.Generic
Imports System.IO
Imports ClosedXML.Excel

Namespace Microsoft.Office.Interop.Excel

    Public Enum XlSaveAsAccessMode
        xlNoChange
    End Enum

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks()

        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        ''' <summary>A new workbook holds one empty sheet, as Excel's does.</summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim libro As New Workbook()
            libro.Sheets.Add()
            Return libro
        End Function
    End Class

    Public Class Workbook
        Public ReadOnly Property Sheets As New Sheets()

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return Sheets
            End Get
        End Property

        ''' <summary>Writes the sheets as an .xlsx at Filename, whatever its extension; the other arguments change nothing here.</summary>
        Public Sub SaveAs(Optional ByVal Filename As Object = Nothing, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Password As Object = Nothing, Optional ByVal WriteResPassword As Object = Nothing, Optional ByVal ReadOnlyRecommended As Object = Nothing, Optional ByVal CreateBackup As Object = Nothing, Optional ByVal AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange, Optional ByVal ConflictResolution As Object = Nothing, Optional ByVal AddToMru As Object = Nothing, Optional ByVal TextCodepage As Object = Nothing, Optional ByVal TextVisualLayout As Object = Nothing, Optional ByVal Local As Object = Nothing)
            Using libro As New XLWorkbook()
                For Each hoja As Worksheet In Sheets
                    Dim destino As IXLWorksheet = libro.Worksheets.Add(hoja.Name)
                    For Each celda As KeyValuePair(Of Tuple(Of Integer, Integer), Object) In hoja.Valores
                        Escribir(destino.Cell(celda.Key.Item1, celda.Key.Item2), celda.Value)
                    Next
                Next
                Using archivo As New FileStream(CStr(Filename), FileMode.Create, FileAccess.Write)
                    libro.SaveAs(archivo)
                End Using
            End Using
        End Sub

        Private Shared Sub Escribir(ByVal celda As IXLCell, ByVal valor As Object)
            If valor Is Nothing OrElse TypeOf valor Is DBNull Then Return
            Select Case Type.GetTypeCode(valor.GetType())
                Case TypeCode.String, TypeCode.Char
                    celda.Value = CStr(valor)
                Case TypeCode.DateTime
                    celda.Value = CDate(valor)
                Case TypeCode.Boolean
                    celda.Value = CBool(valor)
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.UInt16, TypeCode.Int32, TypeCode.UInt32,
                     TypeCode.Int64, TypeCode.UInt64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    celda.Value = CDbl(valor)
                Case Else
                    celda.Value = valor.ToString()
            End Select
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing, Optional ByVal Filename As Object = Nothing, Optional ByVal RouteWorkbook As Object = Nothing)
        End Sub
    End Class

    ''' <summary>The sheets of a workbook, numbered from 1.</summary>
    Public Class Sheets
        Implements IEnumerable(Of Worksheet)

        Private ReadOnly _hojas As New List(Of Worksheet)
        Private _creadas As Integer

        ''' <summary>Adds a sheet in front of the others, as Excel adds it before the active one.</summary>
        Public Function Add(Optional ByVal Before As Object = Nothing, Optional ByVal After As Object = Nothing, Optional ByVal Count As Object = Nothing, Optional ByVal Type As Object = Nothing) As Worksheet
            _creadas += 1
            Dim hoja As New Worksheet With {.Name = "Hoja" & _creadas}
            _hojas.Insert(0, hoja)
            Return hoja
        End Function

        Default Public ReadOnly Property Item(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then Return _hojas.Find(Function(h) h.Name = CStr(Index))
                Return _hojas(CInt(Index) - 1)
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return _hojas.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Worksheet) Implements IEnumerable(Of Worksheet).GetEnumerator
            Return _hojas.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _hojas.GetEnumerator()
        End Function
    End Class

    Public Class Worksheet
        Public Property Name As String = "Hoja1"

        Friend ReadOnly Valores As New Dictionary(Of Tuple(Of Integer, Integer), Object)

        ''' <summary>The value of the cell at a row and a column, both from 1.</summary>
        Public Property Cells(ByVal RowIndex As Integer, ByVal ColumnIndex As Integer) As Object
            Get
                Dim valor As Object = Nothing
                Valores.TryGetValue(Tuple.Create(RowIndex, ColumnIndex), valor)
                Return valor
            End Get
            Set(ByVal value As Object)
                Valores(Tuple.Create(RowIndex, ColumnIndex)) = value
            End Set
        End Property
    End Class

End Namespace
