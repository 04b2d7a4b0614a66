''' <summary>
''' A dialog with a rich-text editor whose toolbar applies clipboard actions, font style toggles,
''' font name, size, alignment and color to the current selection. Every formatting handler edits
''' rtb directly and then calls actualizaEstadoFormato, which is also run on each selection move, so
''' the toolbar always mirrors the format under the caret. The estaLlenando flag lets that sync
''' rewrite the combo boxes without the size handler reapplying the value to the text. The caller
''' reads the outcome through DialogResult: OK from btnAgregarRegimen, Cancel from btnCerrar.
''' </summary>
Public Class frmObservaciones
    Public _Regimenes As DataTable
    ''' <summary>
    ''' True only while actualizaEstadoFormato writes the combo boxes, so
    ''' cbxTamaño_SelectedIndexChanged can tell a sync from a user pick.
    ''' </summary>
    Dim estaLlenando As Boolean = False
    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        Try

        Catch ex As Exception
            MessageBoxes.Show("Ocurrio el siguiente error al cargar los regimenes: " & vbNewLine & ex.Message, "Error al cargar ventana de observaciones", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    Private Sub frmObservaciones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cbxFuente.Text = rtb.SelectionFont.Name
        ' Selecting an item raises cbxTamaño_SelectedIndexChanged with estaLlenando still False,
        ' so this starting size is applied to the text at load.
        cbxTamaño.SelectedIndex = 3

    End Sub


    Private Sub btnAgregarRegimen_Click(sender As Object, e As EventArgs) Handles btnAgregarRegimen.Click
        ' On a form shown modally, assigning DialogResult also closes it, so no Close call is
        ' needed here.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCerrar_Click(sender As Object, e As EventArgs) Handles btnCerrar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub dgvRegimenes_CellClick(sender As Object, e As DataGridViewCellEventArgs)

    End Sub

    Private Sub btnCortar_Click(sender As Object, e As EventArgs) Handles btnCortar.Click
        rtb.Cut()
    End Sub

    Private Sub btnCopiar_Click(sender As Object, e As EventArgs) Handles btnCopiar.Click
        rtb.Copy()
    End Sub

    Private Sub btnPegar_Click(sender As Object, e As EventArgs) Handles btnPegar.Click
        rtb.Paste()
    End Sub

    Private Sub btnNegrita_Click(sender As Object, e As EventArgs) Handles btnNegrita.Click
        ' SelectionFont is Nothing when the selection mixes fonts, so the toggle is skipped rather
        ' than guessing a base style.
        If rtb.SelectionFont Is Nothing Then Return
        If rtb.SelectionFont.Bold Then
            ' Clears only the Bold bit and keeps the others: Bold|Italic is 3, 3 And Bold is 1,
            ' and 3 And Not 1 leaves 2, Italic alone.
            rtb.SelectionFont = New Font(rtb.SelectionFont, rtb.SelectionFont.Style And Not (rtb.SelectionFont.Style And FontStyle.Bold))
        Else
            rtb.SelectionFont = New Font(rtb.SelectionFont, rtb.SelectionFont.Style Or FontStyle.Bold)
        End If
        ' Re-syncs the toolbar so the button's checked state follows the new style.
        actualizaEstadoFormato()
    End Sub

    Private Sub btnCursiva_Click(sender As Object, e As EventArgs) Handles btnCursiva.Click
        If rtb.SelectionFont Is Nothing Then Return
        If rtb.SelectionFont.Italic Then
            rtb.SelectionFont = New Font(rtb.SelectionFont, rtb.SelectionFont.Style And Not (rtb.SelectionFont.Style And FontStyle.Italic))
        Else
            rtb.SelectionFont = New Font(rtb.SelectionFont, rtb.SelectionFont.Style Or FontStyle.Italic)
        End If
        actualizaEstadoFormato()
    End Sub

    Private Sub btnSubrayada_Click(sender As Object, e As EventArgs) Handles btnSubrayada.Click
        If rtb.SelectionFont Is Nothing Then Return
        If rtb.SelectionFont.Underline Then
            rtb.SelectionFont = New Font(rtb.SelectionFont, rtb.SelectionFont.Style And Not (rtb.SelectionFont.Style And FontStyle.Underline))
        Else
            rtb.SelectionFont = New Font(rtb.SelectionFont, rtb.SelectionFont.Style Or FontStyle.Underline)
        End If
        actualizaEstadoFormato()
    End Sub

    Private Sub btnTachada_Click(sender As Object, e As EventArgs) Handles btnTachada.Click
        If rtb.SelectionFont Is Nothing Then Return
        If rtb.SelectionFont.Strikeout Then
            rtb.SelectionFont = New Font(rtb.SelectionFont, rtb.SelectionFont.Style And Not (rtb.SelectionFont.Style And FontStyle.Strikeout))
        Else
            rtb.SelectionFont = New Font(rtb.SelectionFont, rtb.SelectionFont.Style Or FontStyle.Strikeout)
        End If
        actualizaEstadoFormato()
    End Sub

    Private Sub btnIzquierda_Click(sender As Object, e As EventArgs) Handles btnIzquierda.Click
        ' Alignment does not depend on the font, but this keeps it disabled for mixed-font
        ' selections like the style toggles.
        If rtb.SelectionFont IsNot Nothing Then
            Me.rtb.SelectionAlignment = HorizontalAlignment.Left
            actualizaEstadoFormato()
        End If
    End Sub

    Private Sub btnCentro_Click(sender As Object, e As EventArgs) Handles btnCentro.Click
        If rtb.SelectionFont IsNot Nothing Then
            Me.rtb.SelectionAlignment = HorizontalAlignment.Center
            actualizaEstadoFormato()
        End If
    End Sub

    Private Sub btnDerecha_Click(sender As Object, e As EventArgs) Handles btnDerecha.Click
        If rtb.SelectionFont IsNot Nothing Then
            Me.rtb.SelectionAlignment = HorizontalAlignment.Right
            actualizaEstadoFormato()
        End If
    End Sub

    Private Sub actualizaEstadoFormato()
        ' Habilita o deshabilita los controles de Cortar/Copiar basandonos en si hay
        ' o no texto seleccionado RichTextBox:
        btnCortar.Enabled = (rtb.SelectionLength > 0)
        ' Paste stays enabled; only Cut and Copy need selected text.
        btnCopiar.Enabled = (rtb.SelectionLength > 0)

        'Actualizamos el estado de los botones de formato para reflejar el formato del texto
        'seleccionado en el RichTextBox:
        If rtb.SelectionFont IsNot Nothing Then
            btnNegrita.Checked = rtb.SelectionFont.Bold
            btnCursiva.Checked = rtb.SelectionFont.Italic
            btnSubrayada.Checked = rtb.SelectionFont.Underline
            btnTachada.Checked = rtb.SelectionFont.Strikeout
        End If

        ' Setting a combo's Text can select a matching item and fire its SelectedIndexChanged;
        ' without this flag a 10.5 point selection would be shown as 10 and then resized to 10.
        estaLlenando = True
        ' Actualizamos los controles de Fuente y Tamaño para reflejar la fuente usada actualmente
        ' en el RichTextBox:
        If rtb.SelectionFont IsNot Nothing Then
            cbxFuente.Text = rtb.SelectionFont.Name
            ' Fix truncates the size so it matches whole-number entries, e.g. 10.5 becomes "10".
            cbxTamaño.Text = CInt(Fix(rtb.SelectionFont.Size)).ToString
        Else
            ' With mixed fonts there is no single name to show; the size combo keeps its last
            ' value.
            cbxFuente.Text = ""
        End If
        estaLlenando = False

        ' Seleccionamos los componentes de la alineamiento para reflejar la alineacion
        ' utilizada actualmente en el richtextbox:
        btnIzquierda.Checked = rtb.SelectionAlignment = HorizontalAlignment.Left
        btnDerecha.Checked = rtb.SelectionAlignment = HorizontalAlignment.Right
        btnCentro.Checked = rtb.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtb_SelectionChanged(sender As Object, e As EventArgs) Handles rtb.SelectionChanged
        actualizaEstadoFormato()
    End Sub

    Private Sub cbxFuente_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxFuente.SelectedIndexChanged
        If cbxFuente.SelectedItem IsNot Nothing Then
            Try
                ' The two-argument Font constructor gives a Regular style, so bold, italic and the
                ' other styles of the selection are dropped when the family changes. Any
                ' exception, such as a mixed-font selection with no SelectionFont, is swallowed
                ' and leaves the text unchanged.
                Dim fuente As Font = New Font(cbxFuente.SelectedItem.ToString, rtb.SelectionFont.Size)
                rtb.SelectionFont = fuente
                actualizaEstadoFormato()
            Catch
            End Try
        End If
    End Sub

    Private Sub cbxTamaño_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxTamaño.SelectedIndexChanged
        If (cbxTamaño.SelectedItem IsNot Nothing) And Not (estaLlenando) Then
            ' Copies the pick into the editable text so the combo displays the chosen size.
            cbxTamaño.Text = cbxTamaño.SelectedItem.ToString
            Dim fuente As Font
            If rtb.SelectionFont Is Nothing Then
                ' With mixed fonts there is no family to reuse, so the name shown in cbxFuente is
                ' used instead.
                fuente = New Font(cbxFuente.Text, Integer.Parse(cbxTamaño.SelectedItem.ToString))
            Else
                fuente = New Font(rtb.SelectionFont.FontFamily, Integer.Parse(cbxTamaño.SelectedItem.ToString))
            End If

            rtb.SelectionFont = fuente
            ' Returns focus to the editor so typing continues with the new size.
            rtb.Focus()
        End If
    End Sub

    Private Sub btnColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles btnColor.SelectedColorChanged
        If rtb.SelectionFont IsNot Nothing Then
            ' Establece que la fuente actual del rtb sea del color seleccionado en el boton de color
            Me.rtb.SelectionColor = btnColor.SelectedColor
            actualizaEstadoFormato()
        End If
    End Sub

    Private Sub rtb_Leave(sender As Object, e As EventArgs) Handles rtb.Leave
        'Muestra la seleccion en el RichTextBox, incluso si nadie tiene el foco
        If Me.rtb.SelectedRtf IsNot Nothing Then
            ' Keeps the selection highlighted after the editor loses focus, so the user still sees
            ' which text a toolbar action will change.
            Me.rtb.HideSelection = False
        End If
    End Sub
End Class
