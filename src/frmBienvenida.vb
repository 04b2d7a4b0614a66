' Splash form that chooses its image, window icon and DotNetBar Metro color scheme from the
' configured product name. The constructor first builds the controls, then compares
' My.Settings.NombreProducto with a fixed set of names. Some products get a fixed Metro palette,
' while the rest, including any unmatched name, apply the theme saved under the "ESTILO"
' configuration variable through cargarTemaGuardado. Any exception during this selection is
' swallowed, so the form still opens with whatever was set before the failure.
Imports DevComponents.DotNetBar.Metro
Imports DevComponents.DotNetBar

Public Class frmBienvenida

    Public conexion As String()

    Private Sub Bienvenida_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub New()
        InitializeComponent()
        Try
            Dim nombreProducto = My.Settings.NombreProducto
            If nombreProducto = "JalriTor Electrónica" Then
                Me.PictureBox1.Image = My.Resources.SplashRV
                Me.Icon = My.Resources.LogoIcon
                cargarTemaGuardado()
            ElseIf nombreProducto = "DORRILIA Escritorio" Then
                Me.PictureBox1.Image = My.Resources.SplashDORRILIA
                Me.Icon = My.Resources.LogoIcon
                cargarTemaGuardado()
            ElseIf nombreProducto = "Ecco Facturas" Then
                Me.PictureBox1.Image = My.Resources.SplashEcco
                Me.Icon = My.Resources.faviconEcco
                StyleManager.MetroColorGeneratorParameters = Metro.ColorTables.MetroColorGeneratorParameters.VisualStudio2012Light
            ElseIf nombreProducto = "FC Escritorio" Then
                Me.PictureBox1.Image = My.Resources.SplashFC
                Me.Icon = My.Resources.faviconFC
                StyleManager.MetroColorGeneratorParameters = Metro.ColorTables.MetroColorGeneratorParameters.Red
            ElseIf nombreProducto = "RFC Facturas" Then
                Me.PictureBox1.Image = My.Resources.SplashRFC
                Me.Icon = My.Resources.faviconRFC
                StyleManager.MetroColorGeneratorParameters = Metro.ColorTables.MetroColorGeneratorParameters.Green
            ElseIf nombreProducto = "TF Facturas" Then
                Me.PictureBox1.Image = My.Resources.SplashTF
                Me.Icon = My.Resources.LogoIconTF
                StyleManager.MetroColorGeneratorParameters = Metro.ColorTables.MetroColorGeneratorParameters.Orange
            ElseIf nombreProducto = "OXXO CFDI" Then
                Me.PictureBox1.Image = My.Resources.SplashOXXO
                Me.Icon = My.Resources.faviconOXXO
                StyleManager.MetroColorGeneratorParameters = Metro.ColorTables.MetroColorGeneratorParameters.Orange
            Else
                Me.PictureBox1.Image = My.Resources.SplashRV
                Me.Icon = My.Resources.LogoIcon
                cargarTemaGuardado()
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Removes the spaces from each predefined theme name and compares the result with the stored
    ''' value, so a theme named "A B" matches a stored "AB".
    ''' </summary>
    Private Sub cargarTemaGuardado()
        Dim tema As String = clsConfiguracion.LeerVariable("ESTILO")

        Dim temaMetro As Metro.ColorTables.MetroColorGeneratorParameters = Nothing

        ' The Default theme is kept when the stored value is empty or matches no theme.
        temaMetro = DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters.Default
        Dim temas() As DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters = DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters.GetAllPredefinedThemes()

        For Each t In temas
            If t.ThemeName.Replace(" ", "") = tema Then
                temaMetro = t
                Exit For
            End If
        Next
        ' Writes the palette to the StyleManager setting rather than to this form alone.
        StyleManager.MetroColorGeneratorParameters = temaMetro

    End Sub
End Class
