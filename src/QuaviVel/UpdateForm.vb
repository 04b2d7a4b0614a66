' Offers an available update for the product named in settings, with version text, a per-product
' icon, a logo and a tray balloon. Built with remindLater True, it skips InitializeComponent and
' creates no controls, and SetTimer needs none. That timer calls AutoUpdater.Start once when the
' chosen time arrives. The update button either opens DownloadURL through the shell or closes this
' form and shows DownloadUpdateDialog, depending on AutoUpdater.actualizar; skip clears that flag.
Imports System.ComponentModel
Imports System.Globalization
Imports System.Timers

Namespace QuaviVel
	Partial Friend Class UpdateForm

		Private _timer As System.Timers.Timer

		Public Sub New(Optional ByVal remindLater As Boolean = False)
			If Not remindLater Then
				InitializeComponent()

				'Load dependent resources beforehand
				Dim componentResourceManager As New ComponentResourceManager(GetType(UpdateForm))
				Me.Text = AutoUpdater.DialogTitle
				Me.labelUpdate.Text = String.Format(Me.labelUpdate.Text, My.Settings.NombreProducto)
				' The culture-specific resource format gets the product name as {0},
				' CurrentVersion as {1} and InstalledVersion as {2}.
				Me.labelDescription.Text = String.Format(componentResourceManager.GetString("labelDescription.Text", CultureInfo.CurrentCulture), My.Settings.NombreProducto, AutoUpdater.CurrentVersion, AutoUpdater.InstalledVersion)
			End If
		End Sub

		Public NotOverridable Overrides Property Text() As String
			Get
				Return MyBase.Text
			End Get
			Set(ByVal value As String)
				MyBase.Text = value
			End Set
		End Property

		Private Sub UpdateFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
			' Centres the form on the primary screen, e.g. a 1920-wide screen and a 600-wide form
			' give Left = 960 - 300 = 660.
			Me.Left = (CInt((Screen.PrimaryScreen.Bounds.Width / 2)) - (CInt((Me.Width / 2))))
			Me.Top = (CInt((Screen.PrimaryScreen.Bounds.Height / 2)) - (CInt((Me.Height / 2))))
			' The path is relative to the current working directory; a missing or unreadable logo
			' just leaves the picture box empty.
			Try
				Dim logo As Image = Image.FromFile("imagenes\Logo.png")
				pictureBox1.Image = logo
			Catch ex As Exception
			End Try

			Select Case My.Settings.NombreProducto
				Case "Ecco Facturas"
					Me.Icon = My.Resources.Resources.faviconEcco
					NotifyIcon1.Icon = My.Resources.Resources.faviconEcco

				Case "FC Escritorio"
					Me.Icon = My.Resources.Resources.faviconFC
					NotifyIcon1.Icon = My.Resources.Resources.faviconFC

				Case "RFC Facturas"
					Me.Icon = My.Resources.Resources.faviconRFC
					NotifyIcon1.Icon = My.Resources.Resources.faviconRFC

				Case "TF Facturas"
					Me.Icon = My.Resources.Resources.LogoIconTF
					NotifyIcon1.Icon = My.Resources.Resources.LogoIconTFUpdate

				Case "OXXO CFDI"
					Me.Icon = My.Resources.Resources.faviconOXXO
					NotifyIcon1.Icon = My.Resources.Resources.faviconOXXO

				' Unlisted products change only the form icon, so the tray icon keeps the one set
				' in the designer.
				Case Else
					Me.Icon = My.Resources.Resources.LogoIcon
			End Select
			' Replaces the DialogTitle set in the constructor.
			Me.Text = "Actualizador de " & My.Settings.NombreProducto
			NotifyIcon1.Text = "Actualizar " & My.Settings.NombreProducto
			NotifyIcon1.BalloonTipTitle = "Nueva versión de " & My.Settings.NombreProducto
			NotifyIcon1.BalloonTipText = "Existe una nueva versión de " & My.Settings.NombreProducto & ", para actualizarlo pulse sobre este mensaje."
			NotifyIcon1.ShowBalloonTip(10000)

		End Sub

		Private Sub ButtonUpdateClick(ByVal sender As Object, ByVal e As EventArgs) Handles buttonUpdate.Click
			' When actualizar is True, the URL goes to the shell's default handler instead of the
			' built-in download dialog.
			If AutoUpdater.actualizar = True Then
				Dim sInfo As New ProcessStartInfo(AutoUpdater.DownloadURL)
				Process.Start(sInfo)
			Else
				Dim downloadDialog As New DownloadUpdateDialog(AutoUpdater.DownloadURL)
				Try
					' The form closes before the modal dialog shows, and the Finally disposes the
					' dialog even if a TargetInvocationException is swallowed.
					Me.Close()
					downloadDialog.ShowDialog()
				Catch ex As System.Reflection.TargetInvocationException
				Finally
					downloadDialog.Dispose()
				End Try
			End If

		End Sub

		Private Sub ButtonSkipClick(ByVal sender As Object, ByVal e As EventArgs) Handles buttonSkip1.Click
			AutoUpdater.actualizar = False
			Me.Close()
		End Sub

		Public Sub SetTimer(ByVal remindLater As DateTime)
			' E.g. a time 90 seconds ahead gives Interval 90000; a past time gives an Interval the
			' Timer rejects, and spans beyond Int32 milliseconds (about 24.8 days) overflow CInt.
			Dim timeToRemind As TimeSpan = remindLater - DateTime.Now

			_timer = New System.Timers.Timer() With { _
				.Interval = CInt(Math.Truncate(timeToRemind.TotalMilliseconds)) _
			}
			AddHandler _timer.Elapsed, AddressOf TimerElapsed
			_timer.Start()
		End Sub

		''' <summary>
		''' Elapsed runs on a thread-pool thread; stopping the auto-resetting timer makes the
		''' reminder fire only once.
		''' </summary>
		Private Sub TimerElapsed(ByVal sender As Object, ByVal e As ElapsedEventArgs)
			_timer.[Stop]()
			AutoUpdater.Start()
		End Sub

		Private Sub UpdateForm_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave
			Me.BringToFront()
		End Sub

		''' <summary>
		''' Only a minimized form is restored, made topmost, and its tray icon is hidden.
		''' </summary>
		Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
			If Me.WindowState = FormWindowState.Minimized Then
				Me.WindowState = FormWindowState.Normal
				Me.TopMost = True
				NotifyIcon1.Visible = False
			End If
		End Sub

		Private Sub NotifyIcon1_BalloonTipClicked(sender As Object, e As System.EventArgs) Handles NotifyIcon1.BalloonTipClicked
			If Me.WindowState = FormWindowState.Minimized Then
				Me.WindowState = FormWindowState.Normal
				Me.TopMost = True
				NotifyIcon1.Visible = False
			End If
		End Sub

		Private Sub opcion1_Click(sender As Object, e As System.EventArgs) Handles opcion1.Click
			NotifyIcon1.Visible = False
			NotifyIcon1.Dispose()
			Me.Close()
		End Sub

		Private Sub opcion2_Click(sender As Object, e As System.EventArgs) Handles opcion2.Click

			If Me.WindowState = FormWindowState.Minimized Then
				Me.WindowState = FormWindowState.Normal
				Me.TopMost = True
				NotifyIcon1.Visible = False
			End If

		End Sub

		Private Sub UpdateForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
			NotifyIcon1.Visible = False
			NotifyIcon1.Dispose()
		End Sub

		''' <summary>
		''' A left click restores a minimized form but, unlike the double click, leaves TopMost and
		''' the tray icon unchanged.
		''' </summary>
		Private Sub NotifyIcon1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDown
			If e.Button = MouseButtons.Left Then
				If (Me.WindowState = FormWindowState.Minimized) Then
					Me.WindowState = FormWindowState.Normal
				End If
			End If
		End Sub

	End Class
End Namespace
