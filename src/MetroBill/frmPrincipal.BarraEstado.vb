' Declares part of the main form, a DotNetBar Metro application form, holding the fields for one
' Metro tab item and the Metro status bar.
Imports DevComponents.DotNetBar
Imports System.IO.File
Imports MetroBill.timbrar
Imports System.Data.SqlClient
Imports ConsumoWebServices
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports RVCFDI
Imports DescargaMasivaXML
Imports System.Data.OleDb
Imports CFDI33
Imports DevComponents.Editors
Imports System.Security.Permissions
Imports MetroBill.frmMain

Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm
    ''' <summary>
    ''' WithEvents lets event handlers in this form bind to this tab item by using Handles clauses.
    ''' </summary>
    Private WithEvents MetroTabItem1 As DevComponents.DotNetBar.Metro.MetroTabItem

    ''' <summary>
    ''' This field is public, so code outside the form can reach the status bar directly.
    ''' </summary>
    Public WithEvents metroStatusBar1 As DevComponents.DotNetBar.Metro.MetroStatusBar

End Class
End Namespace
