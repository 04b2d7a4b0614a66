' A user control for importing data from a database file into the database named by the configured
' connection string. The constructor counts rows in top_cfd. If the table is empty, or the user
' agrees to import over existing data, it loads the status images, calls IndicadorColores and
' starts Timer1. If the user declines, the buttons stay disabled and _exito is set to True.
' mainImportar runs the import, times it and shows the results. Assigning Commands binds the
' import and exit buttons through OnCommandsChanged.
Imports MetroBill
Imports System.Web

Namespace MetroBill
Partial Public Class ImportacionBDControl
    Inherits System.Windows.Forms.UserControl

    Public WithEvents LabelX12Operacion As DevComponents.DotNetBar.LabelX
    Public WithEvents LabelX13OperacionTotal As DevComponents.DotNetBar.LabelX

    Dim RutaAnterior As String = ""
    Dim NuevaRuta As String = My.Settings.CadenaConexion
    Dim listaImagenes As New System.Windows.Forms.ImageList()

    Dim colorInvalido As Color = Color.LightSalmon
    Dim colorValido As Color = Color.LightGreen

    ''' <summary>
    ''' Each table in the suffixes has a pair of counters, a source total and an imported total, and
    ''' both start at zero.
    ''' </summary>
    Private _totalOriginal_TIPOPROD As Integer = 0
    Private _totalImportados_TIPOPROD As Integer = 0

    Private _totalOriginal_REGIMENES As Integer = 0
    Private _totalImportados_REGIMENES As Integer = 0

    Private _totalOriginal_OF_EMPRESA As Integer = 0
    Private _totalImportados_OF_EMPRESA As Integer = 0

    Private _totalOriginal_OF_SMTP As Integer = 0
    Private _totalImportados_OF_SMTP As Integer = 0

    Private _totalOriginal_OF_SERIE As Integer = 0
    Private _totalImportados_OF_SERIE As Integer = 0
    Private _totalOriginal_OF_REGIMEN_EMPRESA As Integer = 0
    Private _totalImportados_OF_REGIMEN_EMPRESA As Integer = 0

    Private _totalOriginal_OF_TIPOCOMPROBANTE As Integer = 0
    Private _totalImportados_OF_TIPOCOMPROBANTE As Integer = 0

    Private _totalOriginal_OF_TIPOUSUARIO As Integer = 0
    Private _totalImportados_OF_TIPOUSUARIO As Integer = 0

    Private _totalOriginal_OF_USUARIO As Integer = 0
    Private _totalImportados_OF_USUARIO As Integer = 0

    Private _totalOriginal_PRODUCTOS As Integer = 0
    Private _totalImportados_PRODUCTOS As Integer = 0

    Private _totalOriginal_CLIENTES As Integer = 0
    Private _totalImportados_CLIENTES As Integer = 0

    Private _totalOriginal_OF_FOLIO As Integer = 0
    Private _totalImportados_OF_FOLIO As Integer = 0

    Dim _baseEcco As Boolean = False


#Region "PROPIEDADES "

    ''' <summary>
    ''' The setter acts only when a different instance is assigned, so assigning the same object
    ''' again does not rebind the buttons.
    ''' </summary>
    Public Property Commands() As MetroBillCommands
        Get
            Return _Commands
        End Get
        Set(ByVal value As MetroBillCommands)
            If value IsNot _Commands Then
                Dim oldValue As MetroBillCommands = _Commands
                _Commands = value
                OnCommandsChanged(oldValue, value)
            End If
        End Set
    End Property

#End Region


    Sub New()

        ' Required by the Windows Form Designer
        InitializeComponent()
        ' A row count from top_cfd on the configured connection decides the path. For example, a
        ' count of 0 goes straight to setup, while a count of 12 asks the user first.
        Dim dtTEstconexion As New clsConectorBD.clsConectorBD(My.Settings.CadenaConexion, My.Settings.TipoConexion)
        Dim tabla_Test As DataTable = dtTEstconexion.consultar_tabla("SELECT COUNT(*) FROM top_cfd")
        If CInt(tabla_Test.Rows(0)(0)) = 0 Then

            listaImagenes.Images.Add(My.Resources.ok)
            listaImagenes.Images.Add(My.Resources._error)

            IndicadorColores()

            ' 5000 milliseconds is five seconds between Timer1 ticks.
            Timer1.Interval = 5000
            Timer1.Start()

        Else
            ' Both buttons are disabled before the prompt, so declining leaves them disabled
            ' without further steps.
            btnImportar.Enabled = False
            btnAbrirBaseDatos.Enabled = False
            If MessageBoxes.Show("La base de datos ya contiene información, ¿Desea realizar otra importación de datos sobre esta misma?", "Advertencia", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                ' _exito is False when the user chooses to import again over existing data, and
                ' True when the user declines.
                _exito = False
                btnImportar.Enabled = True
                btnAbrirBaseDatos.Enabled = True

                listaImagenes.Images.Add(My.Resources.ok)
                listaImagenes.Images.Add(My.Resources._error)

                IndicadorColores()

                Timer1.Interval = 5000
                Timer1.Start()
            Else
                _exito = True
            End If
        End If

    End Sub


    ''' <summary>
    ''' This returns True only when txtBaseDatos holds the path of an existing file. Timer1 is
    ''' stopped before Importar runs. The elapsed time is the difference between two DateTime.Now
    ''' readings taken around Importar.
    ''' </summary>
    Public Function mainImportar() As Boolean
        If IO.File.Exists(txtBaseDatos.Text) Then
            Timer1.Stop()

            tiempo_inicio = DateTime.Now
            Importar()
            tiempo_final = DateTime.Now
            tiempo_total = tiempo_final - tiempo_inicio
            botonVerResultados.Visible = True

            mostrarResultados()
            Return True
        Else
            MessageBoxes.Show("La ruta de la base de datos a importar es incorrecta")
        End If

        Return False
    End Function

    ''' <summary>
    ''' Passing Nothing clears both button commands. Any other value binds Save to the import button
    ''' and Cancel to the exit button.
    ''' </summary>
    Protected Overridable Sub OnCommandsChanged(ByVal oldValue As MetroBillCommands, ByVal newValue As MetroBillCommands)
        If newValue IsNot Nothing Then
            btnImportar.Command = newValue.ImportBDCommands.Save
            btnSalir.Command = newValue.ImportBDCommands.Cancel
        Else
            btnImportar.Command = Nothing
            btnSalir.Command = Nothing
        End If
    End Sub

End Class
End Namespace
