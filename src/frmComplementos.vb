' Lets the user attach optional complements to a document: each button opens that complement's
' dialog, and the confirmed dialogs are kept in a dictionary under a fixed key. The dictionary is
' the one passed to the constructor, so every add and clear made here is seen by the caller. Each
' button handler follows the same flow: reuse the stored form for its key if there is one, show it
' modally, and on OK store it, append its name to lbcomplemento and call limita. On load the label
' is rebuilt from the keys already present, and Aceptar or Cancelar close the dialog.
Imports DevComponents.DotNetBar

Public Class frmComplementos
    ''' <summary>
    ''' The empty dictionary created here is replaced by the caller's instance in the constructor.
    ''' </summary>
    Private _Diccionario As New Dictionary(Of String, Form)

    ''' <summary>
    ''' Returns the same dictionary instance the form works on, so reading it after the dialog
    ''' closes shows every complement stored here.
    ''' </summary>
    Public ReadOnly Property _CollectionForm() As Dictionary(Of String, Form)
        Get
            Return _Diccionario
        End Get
    End Property

    ''' <summary>
    ''' The caller's dictionary is stored before InitializeComponent, so it is already in place when
    ''' the Load handler reads it.
    ''' </summary>
    Sub New(ByVal Dic As Dictionary(Of String, Form))

        _Diccionario = Dic

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Uses the key "ValesDeDespensa", which is separate from the "Vales" key that btnvales uses,
    ''' although both keys hold a frmValesDeDespensa.
    ''' </summary>
    Private Sub ButtonX8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim forma As New frmValesDeDespensa
        If _Diccionario.ContainsKey("ValesDeDespensa") Then
            forma = _Diccionario("ValesDeDespensa")
        End If
        If forma.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If _Diccionario.ContainsKey("ValesDeDespensa") = False Then
                _Diccionario.Add("ValesDeDespensa", forma)
                lbcomplemento.Text += "Complemento de Vales de Despensa,"
                limita(True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Example: on the first click there is no "Aerolineas" key, so a new frmAerolineas is shown.
    ''' If the user presses OK it is stored and labelled. On a later click the stored form is shown
    ''' again with its earlier input.
    ''' </summary>
    Private Sub btnaerolineas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnaerolineas.Click
        Dim forma As New frmAerolineas
        If _Diccionario.ContainsKey("Aerolineas") Then
            ' The new instance is not needed once a stored form exists, so it is disposed before
            ' the stored one takes its place.
            forma.Dispose()
            forma = _Diccionario("Aerolineas")
        End If
        ' A form shown with ShowDialog is hidden, not disposed, when it closes, which is why a
        ' stored form can be shown again on the next click.
        If forma.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only the first confirmation adds the key and label text. Confirming an already
            ' stored form changes nothing here, so the label never lists a complement twice.
            If _Diccionario.ContainsKey("Aerolineas") = False Then
                _Diccionario.Add("Aerolineas", forma)
                lbcomplemento.Text += "Complemento de Aerolineas,"
                limita(True)
            End If
        ElseIf _Diccionario.ContainsKey("Aerolineas") = False Then
            forma.Dispose()
        End If
    End Sub
    Private Sub btnCIEDU_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCIEDU.Click
        Dim forma As New frmCFDIIedu
        If _Diccionario.ContainsKey("IEDU") Then
            forma.Dispose()
            forma = _Diccionario("IEDU")
        End If
        If forma.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If _Diccionario.ContainsKey("IEDU") = False Then
                _Diccionario.Add("IEDU", forma)
                lbcomplemento.Text += "Complemento IEDU,"
                limita(True)
            End If
        ElseIf _Diccionario.ContainsKey("IEDU") = False Then
            forma.Dispose()
        End If
    End Sub
    Private Sub btnDonatarias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDonatarias.Click
        Dim forma As New frmCFDIDonatarias
        If _Diccionario.ContainsKey("Donatarias") Then
            forma.Dispose()
            forma = _Diccionario("Donatarias")
        End If
        If forma.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If _Diccionario.ContainsKey("Donatarias") = False Then
                _Diccionario.Add("Donatarias", forma)
                lbcomplemento.Text += "Complemento Donatarias,"
                limita(True)
            End If
        ElseIf _Diccionario.ContainsKey("Donatarias") = False Then
            forma.Dispose()
        End If
    End Sub
    Private Sub btnleyendas_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnleyendas.Click
        Dim forma As New frmleyendas
        If _Diccionario.ContainsKey("Leyendas") Then
            forma.Dispose()
            forma = _Diccionario("Leyendas")
        End If
        If forma.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If _Diccionario.ContainsKey("Leyendas") = False Then
                _Diccionario.Add("Leyendas", forma)
                ' This text begins with ", ", unlike the other handlers, so it follows the
                ' previous entry's trailing comma.
                lbcomplemento.Text += ", Complemento de Leyendas,"
                limita(True)
            End If
        ElseIf _Diccionario.ContainsKey("Leyendas") = False Then
            forma.Dispose()
        End If
    End Sub
    Private Sub btnturista_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnturista.Click
        Dim forma As New frmTurista
        If _Diccionario.ContainsKey("Turista") Then
            forma.Dispose()
            forma = _Diccionario("Turista")
        End If
        If forma.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If _Diccionario.ContainsKey("Turista") = False Then
                _Diccionario.Add("Turista", forma)
                lbcomplemento.Text += "Complemento de Turista,"
                limita(True)
            End If
        ElseIf _Diccionario.ContainsKey("Turista") = False Then
            forma.Dispose()
        End If
    End Sub
    Private Sub btnVehiculoUsado_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVehiculosUsados.Click
        Dim forma As New frmVehiculosUsados
        If _Diccionario.ContainsKey("VehiculosUsados") Then
            forma.Dispose()
            forma = _Diccionario("VehiculosUsados")
        End If
        If forma.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Same flow as the other handlers, written with Not instead of comparing to False.
            If Not _Diccionario.ContainsKey("VehiculosUsados") Then
                _Diccionario.Add("VehiculosUsados", forma)
                lbcomplemento.Text += "Vehículos usados,"
                limita(True)
            End If
        ElseIf Not _Diccionario.ContainsKey("VehiculosUsados") Then
            forma.Dispose()
        End If
    End Sub

    Private Sub btndivisas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btndivisas.Click
        Dim forma As New frmdivisas
        If _Diccionario.ContainsKey("Divisas") Then
            forma.Dispose()
            forma = _Diccionario("Divisas")
        End If
        If forma.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If _Diccionario.ContainsKey("Divisas") = False Then
                _Diccionario.Add("Divisas", forma)
                lbcomplemento.Text += "Complemento de Divisas,"
                limita(True)
            End If
        ElseIf _Diccionario.ContainsKey("Divisas") = False Then
            forma.Dispose()
        End If
    End Sub
    Private Sub btncombustible_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncombustible.Click
        Dim forma As New frmconsumoCombustible
        If _Diccionario.ContainsKey("ConsumoCombustible") Then
            forma.Dispose()
            forma = _Diccionario("ConsumoCombustible")
        End If
        If forma.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If _Diccionario.ContainsKey("ConsumoCombustible") = False Then
                _Diccionario.Add("ConsumoCombustible", forma)
                lbcomplemento.Text += "Complemento de Consumo de Combustible,"
                limita(True)
            End If
        ElseIf _Diccionario.ContainsKey("ConsumoCombustible") = False Then
            forma.Dispose()
        End If
    End Sub
    Private Sub btnfolio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnfolio.Click
        Dim forma As New frmFolio
        If _Diccionario.ContainsKey("Folio") Then
            forma.Dispose()
            forma = _Diccionario("Folio")
        End If
        If forma.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If _Diccionario.ContainsKey("Folio") = False Then
                _Diccionario.Add("Folio", forma)
                lbcomplemento.Text += "Complemento de Folio,"
                limita(True)
            End If
        ElseIf _Diccionario.ContainsKey("Folio") = False Then
            forma.Dispose()
        End If
    End Sub
    Private Sub btnterceros_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnterceros.Click
        Dim forma As New frmTerceros
        If _Diccionario.ContainsKey("Terceros") Then
            forma.Dispose()
            forma = _Diccionario("Terceros")
        End If
        If forma.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If _Diccionario.ContainsKey("Terceros") = False Then
                _Diccionario.Add("Terceros", forma)
                lbcomplemento.Text += "Complemento de Terceros,"
                limita(True)
            End If
        ElseIf _Diccionario.ContainsKey("Terceros") = False Then
            forma.Dispose()
        End If
    End Sub
    Private Sub btnvales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnvales.Click
        Dim forma As New frmValesDeDespensa
        ' Key "Vales". The Load handler shows the same label text for this key and for
        ' "ValesDeDespensa".
        If _Diccionario.ContainsKey("Vales") Then
            forma.Dispose()
            forma = _Diccionario("Vales")
        End If
        If forma.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If _Diccionario.ContainsKey("Vales") = False Then
                _Diccionario.Add("Vales", forma)
                lbcomplemento.Text += "Complemento de Vales de Despensa,"
                limita(True)
            End If
        ElseIf _Diccionario.ContainsKey("Vales") = False Then
            forma.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' The button for this key, btnDestallistaLiv, is not among the buttons that limita changes.
    ''' </summary>
    Private Sub btnDetallista_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDestallistaLiv.Click
        Dim forma As New frmDetallista
        If _Diccionario.ContainsKey("Detallista") Then
            forma.Dispose()
            forma = _Diccionario("Detallista")
        End If
        If forma.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If _Diccionario.ContainsKey("Detallista") = False Then
                _Diccionario.Add("Detallista", forma)
                lbcomplemento.Text += "Complemento Detallista Liverpool,"
                limita(True)
            End If
        ElseIf _Diccionario.ContainsKey("Detallista") = False Then
            forma.Dispose()
        End If
    End Sub
   
    Private Sub btnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        ' Answering No leaves the dialog open with nothing changed.
        If MessageBoxes.Show("¿Desea Salir de esta sección?", "Mesaje de Sistema", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            ' Setting None means the dialog does not report OK to the caller when it closes.
            Me.DialogResult = Windows.Forms.DialogResult.None
            Me.Close()

            ' Nothing is removed from the dictionary here, so complements confirmed before
            ' cancelling stay in the caller's dictionary. The dialog itself is disposed and cannot
            ' be shown again.
            Me.Dispose()
            GC.Collect()
        End If
    End Sub

    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        ' The dictionary was already changed in place by the button handlers, so OK only tells the
        ' caller to accept what is stored.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' This clears the shared dictionary, so the caller loses every complement too. The stored
    ''' forms are disposed before being dropped, and the buttons keep their Enabled state.
    ''' </summary>
    Private Sub btneliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btneliminar.Click
        lbcomplemento.Text = ""
        For Each f As Form In _Diccionario.Values
            f.Dispose()
        Next
        _Diccionario.Clear()
    End Sub
    ''' <summary>
    ''' Sets Enabled on ten complement buttons; btnDestallistaLiv and btnVehiculosUsados are not
    ''' included. In this form it is called only with True, after a complement is first stored.
    ''' </summary>
    Public Sub limita(ByVal lleno As Boolean)
        btnaerolineas.Enabled = lleno
        btncombustible.Enabled = lleno
        btndivisas.Enabled = lleno
        btnfolio.Enabled = lleno
        btnleyendas.Enabled = lleno
        btnterceros.Enabled = lleno
        btnturista.Enabled = lleno
        btnCIEDU.Enabled = lleno

        btnDonatarias.Enabled = lleno
        btnvales.Enabled = lleno
    End Sub

    ''' <summary>
    ''' Rebuilds the label from the keys present when the dialog opens, in this fixed order and not
    ''' in the order they were added. Each entry ends with ", ", and the text is added to whatever
    ''' the label already holds.
    ''' </summary>
    Private Sub frmComplementos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim complemento As String = ""
        If _Diccionario.ContainsKey("Vales") Then
            lbcomplemento.Text += "Complemento de Vales de Despensa, "
        End If

        If _Diccionario.ContainsKey("Terceros") Then
            lbcomplemento.Text += "Complemento de Terceros, "
        End If

        If _Diccionario.ContainsKey("Folio") Then
            lbcomplemento.Text += "Complemento de Folio, "
        End If

        If _Diccionario.ContainsKey("ConsumoCombustible") Then
            lbcomplemento.Text += "Complemento de Consumo de Combustible, "
        End If

        If _Diccionario.ContainsKey("Divisas") Then
            lbcomplemento.Text += "Complemento de Divisas, "
        End If

        If _Diccionario.ContainsKey("Turista") Then
            lbcomplemento.Text += "Complemento de Turista, "
        End If
        If _Diccionario.ContainsKey("Leyendas") Then
            lbcomplemento.Text += "Complemento de Leyendas, "
        End If

        If _Diccionario.ContainsKey("Donatarias") Then
            lbcomplemento.Text += "Complemento Donatarias, "
        End If

        If _Diccionario.ContainsKey("IEDU") Then
            lbcomplemento.Text += "Complemento IEDU, "
        End If

        If _Diccionario.ContainsKey("Aerolineas") Then
            lbcomplemento.Text += "Complemento de Aerolineas, "
        End If


        ' If both "Vales" and "ValesDeDespensa" are present, the same Vales de Despensa text
        ' appears twice.
        If _Diccionario.ContainsKey("ValesDeDespensa") Then
            lbcomplemento.Text += "Complemento de Vales de Despensa, "
        End If

        If _Diccionario.ContainsKey("Detallista") Then
            lbcomplemento.Text += "Complemento Detallista Liverpool, "
        End If

        If _Diccionario.ContainsKey("VehiculosUsados") Then
            lbcomplemento.Text += "Complemento Vehículos Usados, "
        End If

        ' Removes the last ", " pair. Example: with "Folio" and "Turista" present, "Complemento de
        ' Folio, Complemento de Turista, " becomes "Complemento de Folio, Complemento de Turista".
        ' With no keys, LastIndexOf returns -1 and Remove throws, and the empty Catch leaves the
        ' label unchanged.
        Try
            lbcomplemento.Text = lbcomplemento.Text.Remove(lbcomplemento.Text.LastIndexOf(", "), 2)
        Catch ex As Exception

        End Try
    End Sub
End Class
