Imports System.Reflection

''' <summary>
''' Answers the modal windows the program opens while a test runs on this thread (message boxes
''' and the save dialog), the way a user would: a message box gets its OK (or No) button, a save dialog
''' gets the file name given. What each window said is kept in Vistos.
''' </summary>
Public Class Dialogos
    Implements IDisposable

    Public ReadOnly Vistos As New List(Of String)
    ''' <summary>Exceptions that escaped an event handler of the program (Mono would close the app).</summary>
    Public ReadOnly Errores As New List(Of String)
    ''' <summary>Answers a window of the test's own (True when it did); the others get the default answer.</summary>
    Public Property Respuesta As Func(Of Form, Boolean)
    Private ReadOnly _archivo As String
    Private ReadOnly _reloj As New Timer With {.Interval = 150}
    Private ReadOnly _previas As New HashSet(Of Form)
    Private ReadOnly _contestadas As New Dictionary(Of Form, Date)

    Public Sub New(Optional ByVal archivoParaGuardar As String = Nothing)
        _archivo = archivoParaGuardar
        For Each f As Form In Application.OpenForms
            _previas.Add(f)
        Next
        AddHandler _reloj.Tick, AddressOf Responder
        AddHandler Application.ThreadException, AddressOf Excepcion
        _reloj.Start()
    End Sub

    Private Sub Excepcion(ByVal sender As Object, ByVal e As Threading.ThreadExceptionEventArgs)
        ' The first frame of the program's own code says where it came from.
        Dim marco As String = e.Exception.StackTrace.Split({ControlChars.Lf}).Select(Function(l) l.Trim()).FirstOrDefault(Function(l) Not l.StartsWith("at System.") AndAlso Not l.StartsWith("at Microsoft."))
        Errores.Add(e.Exception.GetType().Name & ": " & e.Exception.Message & " " & marco)
    End Sub

    Public ReadOnly Property Todo As String
        Get
            Return String.Join(" / ", Vistos.Concat(Errores))
        End Get
    End Property

    Private Sub Responder(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If _previas.Contains(f) OrElse Not f.Modal OrElse Not f.Visible Then Continue For
            ' A window still open a second after its answer (e.g. one that had another box over it)
            ' is answered again.
            If _contestadas.ContainsKey(f) AndAlso Date.Now - _contestadas(f) < TimeSpan.FromSeconds(1) Then Continue For
            _contestadas(f) = Date.Now
            ' Answered outside the timer's tick, so a window the answer opens is answered too.
            f.BeginInvoke(New Action(Sub() Contestar(f)))
        Next
    End Sub

    Private Sub Contestar(ByVal f As Form)
        Try
            If Respuesta IsNot Nothing AndAlso Respuesta(f) Then
                Vistos.Add(f.Text)
                Return
            End If
        Catch ex As Exception
            ' A window the test could not answer is closed, so the test goes on to fail.
            Errores.Add(f.Text & ": " & ex.Message)
            f.Close()
            Return
        End Try
        Dim botones As List(Of Button) = Controles(f).OfType(Of Button)().ToList()
        Dim guardar As Button = botones.FirstOrDefault(Function(b) b.Text = "Save" OrElse b.Text = "&Save")
        If guardar IsNot Nothing AndAlso _archivo IsNot Nothing Then
            Vistos.Add(f.Text)
            Controles(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = _archivo
            guardar.PerformClick()
            Return
        End If
        ' Mono's message box draws its text itself and keeps it in a field.
        Dim campo As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Vistos.Add(f.Text & ": " & If(campo IsNot Nothing, CStr(campo.GetValue(f)), String.Join(" ", Controles(f).OfType(Of Label)().Select(Function(l) l.Text))))
        ' OK confirms the action asked for; a Yes/No question (e.g. "open the licence web page?") gets No.
        Dim boton As Button = If(botones.FirstOrDefault(Function(b) b.DialogResult = DialogResult.OK OrElse b.Text.Replace("&", "") = "OK"),
                                 botones.FirstOrDefault(Function(b) b.DialogResult = DialogResult.No OrElse b.Text.Replace("&", "") = "No"))
        If boton IsNot Nothing Then boton.PerformClick() Else f.Close()
    End Sub

    Private Shared Iterator Function Controles(ByVal c As Control) As IEnumerable(Of Control)
        For Each h As Control In c.Controls
            Yield h
            For Each n As Control In Controles(h)
                Yield n
            Next
        Next
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _reloj.Stop()
        _reloj.Dispose()
        RemoveHandler Application.ThreadException, AddressOf Excepcion
    End Sub
End Class
