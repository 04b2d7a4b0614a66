' Constructor for the main Metro form; it fixes the UI culture to Mexican Spanish, builds the
' designer controls, and offers to maximize the window when the screen is not at 96 DPI. It then
' prepares the command set and lays the start control over the form, and binds the toolbar buttons
' and one menu item per predefined theme to those commands. It then chooses an icon and color
' theme from the configured product name and loads the configuration. Finally it creates the
' background worker and sets the date-range pickers to today.
Imports System
Imports System.CodeDom.Compiler
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Xml.Schema
Imports System.Threading
Imports System.ComponentModel
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.Editors
Imports MetroBill.FacturaControl
Imports MetroBill.ClientesControl
Imports MetroBill.ProductosControl
Imports MetroBill.Toolkit
Imports MetroBill.ProveedoresControl
Imports MetroBill.FacturasEntradaControl
Imports MyWebRequest = System.Net.HttpWebRequest
Imports MyWebResponse = System.Net.HttpWebResponse
Imports System.Xml.Serialization.XmlSerializer
Imports MetroBill.CartaPorteControl
Imports MetroBill.FacturasControl33
Imports MetroBill.TiposFiguraControl
Imports DevComponents.DotNetBar.Metro.ColorTables
Imports MetroBill.RegimenesControl


Namespace MetroBill
Partial Public Class frmPrincipal
    Inherits DevComponents.DotNetBar.Metro.MetroAppForm

    Public Sub New()
        ' Set before InitializeComponent so the designer resources load for es-MX; only the UI
        ' culture changes, not number or date formatting.
        System.Threading.Thread.CurrentThread.CurrentUICulture =
      New System.Globalization.CultureInfo("es-MX")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' 96 DPI is 100% scaling; a machine at 125% reports 120 and triggers the prompt. Only the
        ' horizontal DPI is checked.
        Dim dpiX As Single
        Using g As System.Drawing.Graphics = Me.CreateGraphics()
            dpiX = g.DpiX
        End Using
        If dpiX <> 96 Then
            If MessageBoxes.Show("Advertencia: Su PC tiene el tamaño de fuentes aumentado, esto puede provocar que algunos elementos no sean mostrados correctamente." & vbCrLf &
                                      " Se aumentará el tamaño del programa para compensarlo ¿Desea continuar?", "Tamaño de Fuentes de PC aumentando", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Answering No leaves the window size unchanged; Yes maximizes and removes the
                ' maximize button so the user cannot restore it.
                Me.WindowState = FormWindowState.Maximized
                Me.MaximizeBox = False
            End If
        End If



        ' Add any initialization after the InitializeComponent() call.
        Me.PrepararComandos()

        ' Setup the dockable window
        Me.SuspendLayout()

        ' BringToFront places the start control above the controls created by InitializeComponent.
        _StartControl = New InicioControl()
        _StartControl.Commands = _Commands
        Me.Controls.Add(_StartControl)
        _StartControl.BringToFront()
        _StartControl.SlideSide = eSlideSide.Right

        Me.ResumeLayout(False)
        ' Setup commands
        Me.newInvoiceButton.Command = _Commands.InvoiceCommands.New
        Me.editInvoiceButton.Command = _Commands.EditInvoiceCommands.New

        Me.agregarEmpleadoButton.Command = _Commands.EmpleadosCommands.New
        ' Add the themes to the menu
        Dim themes As MetroColorGeneratorParameters() = MetroColorGeneratorParameters.GetAllPredefinedThemes()
        ' Every theme item shares one command, and the theme object travels as CommandParameter so
        ' the handler knows which theme was picked.
        For Each theme As MetroColorGeneratorParameters In themes
            Dim colors As New ButtonItem(theme.ThemeName, theme.ThemeName)
            colors.Command = _Commands.ChangeMetroTheme
            colors.CommandParameter = theme
            colorThemeButton.SubItems.Add(colors)
        Next

        delimitaVersiones()


        lblRegresar.Size = New Size(25, 102)
        ' Docks the label to the right edge and centers it vertically: with a form height of 700
        ' the top is 350 - 51 = 299.
        lblRegresar.Location = New Point(Me.Width - lblRegresar.Width, CInt(Me.Height / 2 - lblRegresar.Height / 2))

        Try
            Dim nombreProducto As String = My.Settings.NombreProducto


            ' Comparisons are exact and case-sensitive; any unmatched name gets the default icon
            ' and the saved theme.
            If nombreProducto = "Ecco Facturas" Then
                Me.Icon = My.Resources.Resources.faviconEcco
                StyleManager.MetroColorGeneratorParameters = MetroColorGeneratorParameters.VisualStudio2012Light
            ElseIf nombreProducto = "FC Escritorio" Then
                Me.Icon = My.Resources.Resources.faviconFC
                StyleManager.MetroColorGeneratorParameters = MetroColorGeneratorParameters.Red
            ElseIf nombreProducto = "RFC Facturas" Then
                Me.Icon = My.Resources.Resources.faviconRFC
                StyleManager.MetroColorGeneratorParameters = MetroColorGeneratorParameters.Green
            ElseIf nombreProducto = "TF Facturas" Then
                Me.Icon = My.Resources.Resources.LogoIconTF
                StyleManager.MetroColorGeneratorParameters = MetroColorGeneratorParameters.Orange
            ElseIf nombreProducto = "OXXO CFDI" Then
                Me.Icon = My.Resources.Resources.faviconOXXO
                StyleManager.MetroColorGeneratorParameters = MetroColorGeneratorParameters.Orange
            Else
                Me.Icon = My.Resources.Resources.LogoIcon
                cargarTemaGuardado()
            End If

            ' Inside the same Try, so an exception while setting an icon or theme skips loading
            ' the configuration; the error is only logged.
            cargarConfiguracion()
        Catch ex As Exception
            MessageBoxes.Log("Error al cargar iconos.", ex.Message)
        End Try


        Me.backgroundWorker1 = New BackgroundWorker()


        ' Handlers are attached here because the worker is created in the constructor body rather
        ' than by the designer.
        AddHandler backgroundWorker1.DoWork, New DoWorkEventHandler(AddressOf backgroundWorker1_DoWork)
        AddHandler backgroundWorker1.RunWorkerCompleted, New RunWorkerCompletedEventHandler(AddressOf backgroundWorker1_RunWorkerCompleted)


        ' Now.Date has a midnight time, so each range starts as the single current day.
        dtpFechaInicio.Value = Now.Date
        dtpFechaFin.Value = Now.Date
        dtpFechaInicioEnt.Value = Now.Date
        dtpFechaFinEnt.Value = Now.Date
        GC.Collect()
    End Sub


    Private _MostrarAdvertenciaVigencia As Boolean = True
    ''' <summary>
    ''' Field initializers run before the constructor body, so this base color is the one in effect
    ''' before the product theme above is applied.
    ''' </summary>
    Private progress As frmProgreso = New frmProgreso(DevComponents.DotNetBar.StyleManager.MetroColorGeneratorParameters.BaseColor, 100)


#Region " Windows Form Designer generated code "

#End Region

    Private WithEvents backgroundWorker1 As System.ComponentModel.BackgroundWorker

End Class


End Namespace
