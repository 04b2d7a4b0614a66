' Declares three DotNetBar controls of the main Metro form as WithEvents fields, so methods of the
' class can handle their events with Handles clauses; each field holds Nothing until a control is
' assigned.
Imports System.Data.OleDb
Imports System.Drawing
Imports GeneraPDF
Imports System.Data.SqlClient
Imports System.Xml.XPath
Imports System.Web.UI.WebControls
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports System.Net.Dns
Imports System.Net.WebClient
Imports GeneraPDF.Funciones
Imports GeneraPDF.GeneraFacturaVariosCFDIs
Imports RVCFDI
Imports System.Security.Cryptography
Imports DescargaMasivaXML
Imports System.Data.OleDb.OleDbConnection
Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

#Region "Vistas"

    Private WithEvents bbProductoNuevo As DevComponents.DotNetBar.BubbleButton
    Private WithEvents bbEmpleadoNuevo As DevComponents.DotNetBar.BubbleButton

#End Region
''' <summary>
''' Protected rather than Private, so forms derived from frmPrincipal can also reach and handle this
''' button.
''' </summary>
Protected WithEvents btnProbarInternet As DevComponents.DotNetBar.ButtonItem
End Class
End Namespace
