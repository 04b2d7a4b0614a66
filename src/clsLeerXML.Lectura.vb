Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Text
Partial Public Class clsLeerXML
    Implements IDisposable

    Public Function LeerXML(ByVal XMLCadenaORuta As String) As DataSet
        Dim ds, dsCfdi32 As New DataSet
        Dim esRuta As Boolean = False
        'Leer el XSD Base.
        Dim resXSD As String = cfdi32
        resXSD = Encoding.UTF8.GetString(Convert.FromBase64String(resXSD))
        Try
            'Leer esquema base CFDI
            dsCfdi32.ReadXmlSchema(New MemoryStream(System.Text.Encoding.UTF8.GetBytes(resXSD)))
        Catch e As Exception
            MensajeDeError = "Error al cargar el esquema del CFDI."
            Return ds
        End Try
        If XMLCadenaORuta.Length < 500 Then
            'hacer validacion del archivo
            If File.Exists(XMLCadenaORuta) Then
                esRuta = True
            Else
                MensajeDeError = "No existe la ruta del XML proporcionado."
                Return ds
            End If
        End If
        Try
            'Leer el XML sin procesar DTD ni entidades externas
            Dim opciones As New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit, .XmlResolver = Nothing}
            If esRuta Then
                Using lector As XmlReader = XmlReader.Create(XMLCadenaORuta, opciones)
                    ds.ReadXml(lector)
                End Using
            Else
                Using lector As XmlReader = XmlReader.Create(New MemoryStream(System.Text.Encoding.UTF8.GetBytes(XMLCadenaORuta)), opciones)
                    ds.ReadXml(lector)
                End Using
            End If
            If ds.Tables.Count > 0 Then
                'Recorrer todas las tablas y actualizar las columnas faltantes
                For Each dt As DataTable In dsCfdi32.Tables
                    If ds.Tables.Contains(dt.TableName) Then
                        'agregar columna si no existe
                        For Each c As DataColumn In dt.Columns
                            If Not ds.Tables(dt.TableName).Columns.Contains(c.ColumnName) Then
                                ds.Tables(dt.TableName).Columns.Add(c.ColumnName)
                            End If
                        Next
                    Else
                        'Agregar tabla
                        ds.Tables.Add(dt.Copy)
                    End If
                Next
            End If
            'Identificar si tiene complemento de impuestos locales (en el contenido, no en la ruta)
            Dim contenidoXML As String = If(esRuta, File.ReadAllText(XMLCadenaORuta), XMLCadenaORuta)
            If contenidoXML.Contains("<implocal:ImpuestosLocales") Then
                Dim dsImpL As New DataSet
                Dim xsd As String = clsLeerXML.implocal
                xsd = Encoding.UTF8.GetString(Convert.FromBase64String(xsd))
                Try
                    'Leer esquema base CFDI para impuestos locales
                    dsImpL.ReadXmlSchema(New MemoryStream(System.Text.Encoding.UTF8.GetBytes(xsd)))
                    'Recorrer todas las tablas y actualizar las columnas faltantes
                    For Each dt As DataTable In dsImpL.Tables
                        If ds.Tables.Contains(dt.TableName) Then
                            'agregar columna si no existe
                            For Each c As DataColumn In dt.Columns
                                If Not ds.Tables(dt.TableName).Columns.Contains(c.ColumnName) Then
                                    ds.Tables(dt.TableName).Columns.Add(c.ColumnName)
                                End If
                            Next
                        Else
                            'Agregar tabla
                            ds.Tables.Add(dt.Copy)
                        End If
                    Next
                Catch ex As Exception
                End Try
            End If

            'Identificar si tiene complemento de nomina
            If contenidoXML.Contains("<nomina:Nomina") Then
                Dim dsNomina As New DataSet
                Dim xsd As String = clsLeerXML.nomina
                xsd = Encoding.UTF8.GetString(Convert.FromBase64String(xsd))
                Try
                    'Leer esquema base CFDI para nomina
                    dsNomina.ReadXmlSchema(New MemoryStream(System.Text.Encoding.UTF8.GetBytes(xsd)))
                    'Recorrer todas las tablas y actualizar las columnas faltantes
                    For Each dt As DataTable In dsNomina.Tables
                        If ds.Tables.Contains(dt.TableName) Then
                            'agregar columna si no existe
                            For Each c As DataColumn In dt.Columns
                                If Not ds.Tables(dt.TableName).Columns.Contains(c.ColumnName) Then
                                    ds.Tables(dt.TableName).Columns.Add(c.ColumnName)
                                End If
                            Next
                        Else
                            'Agregar tabla
                            ds.Tables.Add(dt.Copy)
                        End If
                    Next
                Catch ex As Exception
                End Try
            End If

        Catch ex As Exception
            MensajeDeError = "Error al leer el XML. Formato con nodos duplicados: " & ex.Message
        End Try
        Return ds

    End Function

End Class
