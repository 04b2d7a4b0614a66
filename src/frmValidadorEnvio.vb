Public Class frmValidadorEnvio
    Private _nombreCliente As String
    Dim sgvXML As DevComponents.DotNetBar.Controls.DataGridViewX


    ''' <summary>
    ''' The grid belongs to the caller, and this form sets row visibility on it directly.
    ''' </summary>
    Sub New(ByVal sgvXML As DevComponents.DotNetBar.Controls.DataGridViewX)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.sgvXML = sgvXML

    End Sub

    Private Sub cargar_comboRFCCliente()
        Dim listaRFCClientes As System.Collections.Generic.List(Of String) = New System.Collections.Generic.List(Of String)
        Dim rfcCliente As String

        ' recorremos la lista para obtener los datos 
        For Each row As DataGridViewRow In sgvXML.Rows

            ' The displayed text is compared, so each tax ID as shown enters the list once.
            rfcCliente = row.Cells("rfc").FormattedValue.ToString

            If listaRFCClientes.Count = 0 Then
                listaRFCClientes.Add(rfcCliente)
            Else
                If Not listaRFCClientes.Contains(rfcCliente) Then
                    listaRFCClientes.Add(rfcCliente)
                End If
            End If

        Next

        cbxRFCCliente.DataSource = New System.Collections.Generic.List(Of String)(listaRFCClientes)

        'Limpiar las variables
        listaRFCClientes.Clear()
        listaRFCClientes = Nothing
        GC.Collect()

    End Sub

    ''' <summary>
    ''' Runs when the combo selection changes and when any of the radio buttons changes its checked state.
    ''' Rows of other tax IDs are hidden, and matching rows follow the checked radio button.
    ''' </summary>
    Private Sub cbxRFCCliente_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxRFCCliente.SelectedIndexChanged, rdbValidos.CheckedChanged, rdbInvalidos.CheckedChanged, rdbAmbos.CheckedChanged

        ' With no tax ID selected, no row is touched and the earlier visibility stays.
        If cbxRFCCliente.SelectedIndex > -1 Then 'si ya hay un rfc seleccionado

            For Each row As DataGridViewRow In sgvXML.Rows

                'ocultamos los que no son del cliente seleccionado
                If Not row.Cells("rfc").FormattedValue.ToString = cbxRFCCliente.SelectedItem.ToString Then

                    row.Visible = False

                Else

                    If rdbValidos.Checked = True Then

                        If row.Cells("validoBool").FormattedValue Then

                            row.Visible = True

                        Else

                            row.Visible = False

                        End If

                    End If

                    If rdbInvalidos.Checked = True Then

                        If Not row.Cells("validoBool").FormattedValue Then

                            row.Visible = True

                        Else

                            row.Visible = False

                        End If

                    End If

                    If rdbAmbos.Checked Then
                        row.Visible = True
                    End If

                End If

            Next

        Else

            Exit Sub

        End If

    End Sub

    Private Sub ValidatorSend_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cargar_comboRFCCliente()
    End Sub

End Class
