' Shows a circular progress indicator on a form, either as a spinning line whose timer repaints
' the form on each tick, or as a donut showing a given value and label. Correr starts the timer
' and Detener stops it and disposes the progress control, so Cerrar ends the form's use. MataTimer
' aborts the thread stored in hilo, which callers must assign first.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Public Class frmProgreso

    Public hilo As System.Threading.Thread

    ''' <summary>
    ''' maximo is the upper bound for values later passed to Actualizar.
    ''' </summary>
    Sub New(ByVal color As Color, ByVal maximo As Integer)
        Me.InitializeComponent()
        Me.CircularProgress1.ProgressColor = color
        Me.CircularProgress1.Maximum = maximo
    End Sub

    Public Sub Actualizar()
        CircularProgress1.IsRunning = True
    End Sub

    Public Sub Actualizar(ByVal porcentaje As Integer, ByVal texto As String)
        Me.CircularProgress1.ProgressBarType = eCircularProgressType.Donut
        Me.CircularProgress1.Value = porcentaje
        Me.CircularProgress1.ProgressTextColor = Me.CircularProgress1.ProgressColor
        ' An empty label falls back to the number itself, e.g. 40 shows "40".
        If (texto = "") Then
            Me.CircularProgress1.ProgressTextFormat = porcentaje.ToString()
        Else
            Me.CircularProgress1.ProgressTextFormat = texto
        End If
        Refrescar()
    End Sub

    Private Sub frmProgreso_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Public Sub Refrescar()
        Me.Refresh()
    End Sub

    Public Sub MataTimer()
        If (hilo.IsAlive) Then
            hilo.Abort()
        End If
    End Sub

    Public Sub Correr()
        CircularProgress1.IsRunning = True
        CircularProgress1.ProgressBarType = eCircularProgressType.Line
        Timer1.Start()
    End Sub

    Public Sub Detener()
        Timer1.[Stop]()
        CircularProgress1.Value = 0
        CircularProgress1.IsRunning = False
        ' The control is disposed here, so it cannot be shown again afterwards.
        CircularProgress1.Dispose()
    End Sub

    Public Sub Cerrar()
        Detener()
        Me.Close()
    End Sub

    Private Sub Timer1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Refrescar()
    End Sub

    Private Sub frmProgreso_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        Cerrar()
    End Sub
End Class
