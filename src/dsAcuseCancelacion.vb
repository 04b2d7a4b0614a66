' Hooks the typed dataset's Acuse, Folios and Empresa tables into their change events through
' Handles, so code in these bodies runs before each change is stored.
Partial Class dsAcuseCancelacion
    Partial Class AcuseDataTable

    End Class
    Partial Class FoliosDataTable

        Private Sub FoliosDataTable_FoliosRowChanging(sender As Object, e As FoliosRowChangeEvent) Handles Me.FoliosRowChanging

        End Sub

    End Class
    Partial Class EmpresaDataTable

        ''' <summary>
        ''' Runs once for each column value, before the row's stored value is replaced.
        ''' </summary>
        Private Sub EmpresaDataTable_ColumnChanging(sender As Object, e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanging

        End Sub

    End Class

    Partial Class AcuseDataTable 'Declaramos un datatable parcial para añadirle funciones

        Private Sub AcuseDataTable_AcuseRowChanging(sender As Object, e As AcuseRowChangeEvent) Handles Me.AcuseRowChanging

        End Sub

    End Class

End Class
