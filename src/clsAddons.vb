Public Class clsAddons

    Dim elementos() As String

    '****************************************************************************************************************
    'Procedimiento: Constructor
    'Objetivo: Obtener los addons lizenciados
    'Recibe: cadenaAddons - Cadena con addons
    'Devuelve: Nada
    '****************************************************************************************************************
    Public Sub New(ByVal cadenaAddons As String)
        'OBTENCION STRING DE ADDONS
        elementos = cadenaAddons.Split("|")
    End Sub

    '****************************************************************************************************************
    'Procedimiento: actualizarElementos
    'Objetivo: Actualiza los elementos de cada addons
    'Recibe: Nada
    'Devuelve: Nada
    '****************************************************************************************************************
    Public Sub actualizarElementos()
        'DECLARACION DE VARIABLES
        Dim elemento As String

        'ACTUALIZACION DE LOS ADDONS
        For Each elemento In elementos
            Select Case elemento
                Case "IEDU01"

                Case "OTRO01"

                Case "OTRO02"

                Case Else

            End Select
        Next

    End Sub

End Class
